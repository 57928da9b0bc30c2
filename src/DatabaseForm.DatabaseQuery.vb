' Runs a database query for one data category when the query button is clicked and shows the
' results in GridDatabase. It first counts the matching Main rows and stops if there are more than
' 3000. It then builds a select list from the category named in lblSelection and joins Main to
' that category's detail table. Both queries share the same date/time window, serial number, mType
' filter and the extra condition from GetSqlCondition. The finished statement goes to
' QuerySysInfo, QueryDigital or QueryAnalog, and the grid is then post-processed. Every value
' typed into a combo box goes through EscapeSqlText before it is placed inside a quoted SQL
' literal.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.IO.Ports
Imports System.Management


Imports System.Data.OleDb
Imports OWC11



Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a controller to have been found and uses the shared connection g_cnControl for the
    ''' count query. It passes the statement on to a loader together with a column prefix and a
    ''' start index.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuery.Click
        Dim sSqlOriginal As String
        Dim sSql As String
        Dim cmDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim iRowCount As Integer
        Dim sWhere As String
        Dim iTempIndex As Integer
        Dim i As Integer
        Dim sFieldName As String
        ' Only index 0 (the count query) and index 1 (the main query's where clause) are filled in
        ' this method.
        Dim arrSelect(22) As String
        Dim sSelect As String
        Dim sDType As String
        Dim iDIndex As Integer

        ' Without a controller the method shows a message naming the database file and returns.
        ' This happens before the wait cursor is set, so nothing needs restoring.
        If g_flgARControllerFound = False Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), vbCritical, "ATC")
            Exit Sub
        End If

        ' While m_flgExportingToExcel is set, the click is ignored without a message and the grid
        ' is left as it is.
        If m_flgExportingToExcel = True Then
            Exit Sub
        End If

        ' The paths after this point that reach an Exit Sub or the end of the method put
        ' Cursors.Default back.
        Cursor = Cursors.WaitCursor

        ' The inner Top 3001 caps the count at 3001, which is enough to tell whether the limit is
        ' exceeded without counting every row. Each bound is two quoted literals joined by +, like
        ' Date + Time. For example, the combos 2009, 04, 21, 10, 05 give '2009-04-21'+'10:05:00'.
        ' The upper bound ends in :59 so the whole last minute is included. The subquery's
        ' parenthesis stays open here and is closed after sWhere is added.
        arrSelect(0) = "Select Count(*) As RowCount From (Select Top 3001 Date From Main A Where Date + Time Between '" & _
                        EscapeSqlText(cboDBYearFrom.Text) & "-" & EscapeSqlText(cboDBMonthFrom.Text) & "-" & EscapeSqlText(cboDBDayFrom.Text) & "'+'" & _
                        EscapeSqlText(cboDBHourFrom.Text) & ":" & EscapeSqlText(cboDBMinFrom.Text) & ":00' And '" & _
                        EscapeSqlText(cboDBYearTo.Text) & "-" & EscapeSqlText(cboDBMonthTo.Text) & "-" & EscapeSqlText(cboDBDayTo.Text) & "'+'" & _
                        EscapeSqlText(cboDBHourTo.Text) & ":" & EscapeSqlText(cboDBMinTo.Text) & ":59' And A.SNum='" & EscapeSqlText(cboDBSNum.Text) & "' " & _
                        "And mType=" & "'1' "

        ' The same sWhere is added to both the count query and the main query, so the count covers
        ' exactly the rows the main query would return.
        sWhere = GetSqlCondition("Database")
        sSqlOriginal = arrSelect(0) & sWhere & ")"

        ' Count(*) without Group By returns one row, so the result of Read is not checked before
        ' RowCount is read.
        cmDB = New OleDbCommand(sSqlOriginal, g_cnControl)
        drDB = cmDB.ExecuteReader
        drDB.Read()
        ' Option Strict Off lets the reader's Object value be assigned straight to an Integer.
        iRowCount = drDB("RowCount")
        ' The reader is closed before any loader runs, which leaves g_cnControl free for the main
        ' query.
        drDB.Close()

        ' Exactly 3000 matching rows still pass. With 3001 or more, the subquery returns 3001
        ' rows, the warning is shown and the cursor is reset before leaving.
        If iRowCount > 3000 Then
            MsgBox(LoadLangString("9039") & Space(6) & vbNewLine & LoadLangString("9040"), vbExclamation, "ATC")
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Each Case below sets sSql to a select list plus its From clause. It sets sDType to the
        ' column prefix the loader receives and iDIndex to the first point number of the range.
        sSelect = ""
        sSql = ""
        sDType = ""
        ' Cases match the exact label text, that is, a category constant or literal followed by "
        ' (first ~ last)". A new range therefore needs a label that matches character for
        ' character. Each range adds Main's nine fixed columns and then its points. The loop
        ' writes every point but the last with a trailing comma, and the last point is added by
        ' hand before From. For example, 64 ~ 127 gives I64, through I126, and then I127.
        Select Case lblSelection.Text
            Case sSysInfo
                ' System info reads every Main column and joins no detail table, so no B columns
                ' exist and the join condition below is skipped.
                sSql = "Select * From Main A "
            ' Digital inputs cover 256 points split over four tables of 64, DigitalInput_1 to
            ' DigitalInput_4.
            Case DigitalInputCategory & " (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I63 From Main A, DigitalInput_1 B "
                sDType = "I"
                iDIndex = 0
            Case DigitalInputCategory & " (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I127 From Main A, DigitalInput_2 B "
                sDType = "I"
                iDIndex = 64
            Case DigitalInputCategory & " (128 ~ 191)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I191 From Main A, DigitalInput_3 B "
                sDType = "I"
                iDIndex = 128
            Case DigitalInputCategory & " (192 ~ 255)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I255 From Main A, DigitalInput_4 B "
                sDType = "I"
                iDIndex = 192
            ' Digital outputs have only two ranges, 0 to 127, in DigitalOutput_1 and
            ' DigitalOutput_2.
            Case DigitalOutputCategory & " (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "Q" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "Q63 From Main A, DigitalOutput_1 B "
                sDType = "Q"
                iDIndex = 0
            Case DigitalOutputCategory & " (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "Q" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "Q127 From Main A, DigitalOutput_2 B "
                sDType = "Q"
                iDIndex = 64
            ' Force labels are fixed English strings, not category constants. Input force on and
            ' off each use four tables, and output force on and off use two.
            Case "Digital Input Force On (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I63 From Main A, InputForceOn_1 B "
                sDType = "I"
                iDIndex = 0
            Case "Digital Input Force On (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I127 From Main A, InputForceOn_2 B "
                sDType = "I"
                iDIndex = 64
            Case "Digital Input Force On (128 ~ 191)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I191 From Main A, InputForceOn_3 B "
                sDType = "I"
                iDIndex = 128
            Case "Digital Input Force On (192 ~ 255)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I255 From Main A, InputForceOn_4 B "
                sDType = "I"
                iDIndex = 192
            Case "Digital Input Force Off (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I63 From Main A, InputForceOff_1 B "
                sDType = "I"
                iDIndex = 0
            Case "Digital Input Force Off (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I127 From Main A, InputForceOff_2 B "
                sDType = "I"
                iDIndex = 64
            Case "Digital Input Force Off (128 ~ 191)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I191 From Main A, InputForceOff_3 B "
                sDType = "I"
                iDIndex = 128
            Case "Digital Input Force Off (192 ~ 255)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    sFieldName = "I" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "I255 From Main A, InputForceOff_4 B "
                sDType = "I"
                iDIndex = 192
            Case "Digital Output Force On (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "Q" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "Q63 From Main A, OutputForceOn_1 B "
                sDType = "Q"
                iDIndex = 0
            Case "Digital Output Force On (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "Q" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "Q127 From Main A, OutputForceOn_2 B "
                sDType = "Q"
                iDIndex = 64
            Case "Digital Output Force Off (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "Q" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "Q63 From Main A, OutputForceOff_1 B "
                sDType = "Q"
                iDIndex = 0
            Case "Digital Output Force Off (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "Q" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "Q127 From Main A, OutputForceOff_2 B "
                sDType = "Q"
                iDIndex = 64
            ' Digital flags run to 511 in eight tables, DigitalFlag_1 to DigitalFlag_8, each
            ' keeping the 64-column pattern with prefix M.
            Case DigitalFlagCategory & " (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M63 From Main A, DigitalFlag_1 B "
                sDType = "M"
                iDIndex = 0
            Case DigitalFlagCategory & " (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M127 From Main A, DigitalFlag_2 B "
                sDType = "M"
                iDIndex = 64
            Case DigitalFlagCategory & " (128 ~ 191)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M191 From Main A, DigitalFlag_3 B "
                sDType = "M"
                iDIndex = 128
            Case DigitalFlagCategory & " (192 ~ 255)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M255 From Main A, DigitalFlag_4 B "
                sDType = "M"
                iDIndex = 192
            Case DigitalFlagCategory & " (256 ~ 319)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 256 To 318
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M319 From Main A, DigitalFlag_5 B "
                sDType = "M"
                iDIndex = 256
            Case DigitalFlagCategory & " (320 ~ 383)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 320 To 382
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M383 From Main A, DigitalFlag_6 B "
                sDType = "M"
                iDIndex = 320
            Case DigitalFlagCategory & " (384 ~ 447)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 384 To 446
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M447 From Main A, DigitalFlag_7 B "
                sDType = "M"
                iDIndex = 384
            Case DigitalFlagCategory & " (448 ~ 511)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 448 To 510
                    sFieldName = "M" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "M511 From Main A, DigitalFlag_8 B "
                sDType = "M"
                iDIndex = 448
            ' The shift register is a single table of 16 columns, S0 to S15, so iDIndex is 0.
            Case sShiftRegister
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 14
                    sFieldName = "S" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "S15 From Main A, ShiftRegister B "
                sDType = "S"
                iDIndex = 0
            ' Each analog column is the literal '0x' joined to the stored value and aliased back
            ' to its own name. For example, '0x'+AI5 as AI5 keeps the column name AI5, the same
            ' prefix-plus-index shape the digital columns have.
            Case AnalogInputCategory & " (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "'0x'+AI" & i & " as AI" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AI63 as AI63 From Main A, AnalogInput B "
                sDType = "AI"
                iDIndex = 0
            ' Analog outputs have 32 columns, AQ0 to AQ31, so the loop stops at 30 and AQ31 is
            ' added last.
            Case AnalogOutputCategory & " (0 ~ 31)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 30
                    sFieldName = "'0x'+AQ" & i & " as AQ" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AQ31 as AQ31 From Main A, AnalogOutput B "
                sDType = "AQ"
                iDIndex = 0
            ' Analog flags follow the same eight-table, 64-column layout as digital flags, but
            ' their values carry the '0x' prefix.
            Case AnalogFlagCategory & " (0 ~ 63)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM63 as AM63 From Main A, AnalogFlag_1 B "
                sDType = "AM"
                iDIndex = 0
            Case AnalogFlagCategory & " (64 ~ 127)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM127 as AM127 From Main A, AnalogFlag_2 B "
                sDType = "AM"
                iDIndex = 64
            Case AnalogFlagCategory & " (128 ~ 191)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM191 as AM191 From Main A, AnalogFlag_3 B "
                sDType = "AM"
                iDIndex = 128
            Case AnalogFlagCategory & " (192 ~ 255)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM255 as AM255 From Main A, AnalogFlag_4 B "
                sDType = "AM"
                iDIndex = 192
            Case AnalogFlagCategory & " (256 ~ 319)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 256 To 318
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM319 as AM319 From Main A, AnalogFlag_5 B "
                sDType = "AM"
                iDIndex = 256
            Case AnalogFlagCategory & " (320 ~ 383)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 320 To 382
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM383 as AM383 From Main A, AnalogFlag_6 B "
                sDType = "AM"
                iDIndex = 320
            Case AnalogFlagCategory & " (384 ~ 447)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 384 To 446
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM447 as AM447 From Main A, AnalogFlag_7 B "
                sDType = "AM"
                iDIndex = 384
            Case AnalogFlagCategory & " (448 ~ 511)"
                sSelect = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 448 To 510
                    sFieldName = "'0x'+AM" & i & " as AM" & i & ","
                    sSelect = sSelect & sFieldName
                Next
                sSql = sSelect & "'0x'+AM511 as AM511 From Main A, AnalogFlag_8 B "
                sDType = "AM"
                iDIndex = 448
        End Select

        ' This repeats the count query's time window and serial number, now qualified with alias A
        ' because a second table may be joined.
        arrSelect(1) = "Where A.Date + A.Time Between '" & _
                        EscapeSqlText(cboDBYearFrom.Text) & "-" & EscapeSqlText(cboDBMonthFrom.Text) & "-" & EscapeSqlText(cboDBDayFrom.Text) & "'+'" & _
                        EscapeSqlText(cboDBHourFrom.Text) & ":" & EscapeSqlText(cboDBMinFrom.Text) & ":00' And '" & _
                        EscapeSqlText(cboDBYearTo.Text) & "-" & EscapeSqlText(cboDBMonthTo.Text) & "-" & EscapeSqlText(cboDBDayTo.Text) & "'+'" & _
                        EscapeSqlText(cboDBHourTo.Text) & ":" & EscapeSqlText(cboDBMinTo.Text) & ":59' And A.SNum='" & EscapeSqlText(cboDBSNum.Text) & "' "

        sSelect = arrSelect(1)
        ' Only Main rows with mType '1' are shown. The count query applies the same filter.
        sSelect = sSelect & "And mType=" & "'1' "

        ' Main and the detail table are matched on Date, Time and SNum. Without this condition the
        ' join would pair every Main row with every detail row.
        If lblSelection.Text <> sSysInfo Then
            sSelect = sSelect & "And A.Date=B.Date And A.Time=B.Time And A.SNum=B.Snum "
        End If

        ' Rows are ordered newest first by date and then time. Within the same moment they are
        ' ordered by Protocol descending and then ID ascending.
        sSql = sSql & sSelect & sWhere & " Order By A.[Date] Desc, A.[Time] Desc, Protocol Desc, ID"

        ' System info is matched by exact label. Digital and analog labels are matched by whether
        ' they contain the space-stripped category word. The shift register label is matched
        ' exactly and loaded by the digital loader.
        If lblSelection.Text = sSysInfo Then
            QuerySysInfo(sSql)
        ElseIf InStr(lblSelection.Text, EliminateSpace(sDigital)) > 0 Then
            QueryDigital(sSql, sDType, iDIndex)
        ElseIf lblSelection.Text = sShiftRegister Then
            QueryDigital(sSql, sDType, iDIndex)
        ElseIf InStr(lblSelection.Text, EliminateSpace(sAnalog)) > 0 Then
            ' Only the analog path locks window painting before loading the grid. The Handle is
            ' passed as a 64-bit value.
            LockWindowUpdate(GridDatabase.Handle.ToInt64)
            QueryAnalog(sSql, sDType, iDIndex)
        End If

        '20090421 Modify  Not to sort, due to the schedule push for release 
        For iTempIndex = 0 To GridDatabase.ColumnCount - 1
            ' Sorting is turned off on every grid column once the data is loaded, so clicking a
            ' header does not reorder the rows.
            Me.GridDatabase.Columns(iTempIndex).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The conversion runs only when the hex/dec choice is enabled and set to Dec, after the
        ' loader has filled the grid.
        If grpHexDec.Enabled = True Then
            If cboFormatDB.Text = "Dec" Then
                ConvertHexDec()
            End If
        End If

        ' Passing 0 ends any window-update lock, including the one set for analog data.
        LockWindowUpdate(0)
        GridDatabase.Focus()

        Cursor = Cursors.Default

        ' The completion message appears after the cursor is restored, so it is shown only when
        ' the query got past the row-limit check.
        MsgBox(LoadLangString("0512") & Space(10), vbOKOnly, "ATC")

    End Sub

    ''' <summary>
    ''' Doubles each single quote so that a value stays inside its quoted SQL literal. For example,
    ''' the text O'B becomes O''B, which the database reads back as O'B. Text without quotes comes
    ''' back unchanged.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal sValue As String) As String
        Return Replace(sValue, "'", "''")
    End Function

End Class
