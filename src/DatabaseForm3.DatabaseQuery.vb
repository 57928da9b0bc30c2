' Runs the database form's query button: it reads a date and time range and a serial number from
' the combo boxes, then builds one SELECT that joins table Main to the table for the block named
' in lblSelection. The same statement is first wrapped in a count capped at 3001 rows on the
' shared connection g_cnControl; if more than 3000 rows match, the user is told and nothing is
' loaded. Otherwise an ORDER BY is added and the statement, with a column prefix and first index,
' goes to QuerySysInfo, QueryDigital or QueryAnalog, which fill GridDatabase. Afterwards column
' sorting is turned off, hex values may be converted to decimal, and a completion message is
' shown.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Query Database"

    ''' <summary>
    ''' Builds one SELECT for the block named in lblSelection, counts its rows and stops if there
    ''' are more than 3000, then hands it to the matching Query routine.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuery.Click
        ' rowCount receives the capped count from the first query, so it never exceeds 3001.
        Dim rowCount As Integer
        Dim sSQL As String
        Dim oCmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim strTemp As String
        Dim strOrder As String
        Dim strPrefix As String
        Dim strDateFrom As String
        Dim strTimeFrom As String
        Dim strDateTo As String
        Dim strTimeTo As String
        Dim strSNum As String
        ' i is both the loop counter for building column lists and, after each Case, the first
        ' index of the block that is handed to QueryDigital or QueryAnalog.
        Dim i As Integer

        ' Error Proofing
        If g_flgARControllerFound = False Then
            ' The cursor has not been changed yet, so this early exit has nothing to restore.
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End If

        ' Leaves without a message while an export is running; this check also comes before the
        ' wait cursor is set.
        If m_flgExportingToExcel = True Then
            Exit Sub
        End If
        ' Every later way out of this method, the over-3000 exit and the normal end, sets the
        ' cursor back to Default.
        Cursor = Cursors.WaitCursor

        ' The date is joined as year-month-day exactly as the combo texts read, with no padding
        ' added. Doubling each apostrophe keeps a quote in the text from ending the SQL literal
        ' early, so O'x becomes O''x.
        strDateFrom = (cboDBYearFrom.Text & "-" & cboDBMonthFrom.Text & "-" & cboDBDayFrom.Text).Replace("'", "''")
        ' Only hour and minute are taken here; the seconds are added when the Where clause is
        ' built.
        strTimeFrom = (cboDBHourFrom.Text & ":" & cboDBMinFrom.Text).Replace("'", "''")
        strDateTo = (cboDBYearTo.Text & "-" & cboDBMonthTo.Text & "-" & cboDBDayTo.Text).Replace("'", "''")
        strTimeTo = (cboDBHourTo.Text & ":" & cboDBMinTo.Text).Replace("'", "''")
        ' The serial number is compared with A.SNum, so only one unit's records are returned.
        strSNum = cboDBSNum.Text.Replace("'", "''")

        ' strTemp is appended to the data query below, and the row count is taken from that
        ' same query, so both use the same extra condition.
        strTemp = GetSqlCondition("Database")

        ' strOrder collects the generated column names, and strPrefix is the column letter passed
        ' on to the query routine.
        sSQL = ""
        strOrder = ""
        strPrefix = ""
        ' Generate SQL Command ***
        Select Case lblSelection.Text
            ' System info reads every column of Main with no second table, so strPrefix stays
            ' empty and i keeps its starting value of 0.
            Case sSysInfo
                sSQL = "Select * From Main A "
            ' Each block lists the nine fixed Main columns and then 64 block columns. The loop
            ' writes 63 names, each followed by a comma, and the last name is written literally
            ' without one, so the list has no trailing comma (I0 through I63 here). The loop
            ' leaves i at 63, so it is set back to 0 below.
            Case _digitalInputLabel & " (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I63 From Main A, DigitalInput_1 B "
                strPrefix = "I"
                i = 0
            ' Worked case: the loop runs 64 to 126 and leaves i at 127. It is reset to 64 so
            ' QueryDigital receives the block's first index, and the columns come from
            ' DigitalInput_2.
            Case _digitalInputLabel & " (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I127 From Main A, DigitalInput_2 B "
                strPrefix = "I"
                i = 64
            Case _digitalInputLabel & " (128 ~ 191)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I191 From Main A, DigitalInput_3 B "
                strPrefix = "I"
                i = 128
            Case _digitalInputLabel & " (192 ~ 255)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I255 From Main A, DigitalInput_4 B "
                strPrefix = "I"
                i = 192
            ' Digital outputs have two blocks covering Q0 to Q127.
            Case _digitalOutputLabel & " (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "Q" & i & ","
                Next
                sSQL = sSQL & strOrder & "Q63 From Main A, DigitalOutput_1 B "
                strPrefix = "Q"
                i = 0
            Case _digitalOutputLabel & " (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "Q" & i & ","
                Next
                sSQL = sSQL & strOrder & "Q127 From Main A, DigitalOutput_2 B "
                strPrefix = "Q"
                i = 64

            ' The force-on and force-off cases compare against literal English text rather than a
            ' label variable, so lblSelection must hold exactly this string for them to match.
            Case "Digital Input Force On (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I63 From Main A, InputForceOn_1 B "
                strPrefix = "I"
                i = 0
            Case "Digital Input Force On (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I127 From Main A, InputForceOn_2 B "
                strPrefix = "I"
                i = 64
            Case "Digital Input Force On (128 ~ 191)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I191 From Main A, InputForceOn_3 B "
                strPrefix = "I"
                i = 128
            Case "Digital Input Force On (192 ~ 255)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I255 From Main A, InputForceOn_4 B "
                strPrefix = "I"
                i = 192

            ' Force-off input blocks repeat the force-on layout, reading the InputForceOff_1 to _4
            ' tables.
            Case "Digital Input Force Off (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I63 From Main A, InputForceOff_1 B "
                strPrefix = "I"
                i = 0
            Case "Digital Input Force Off (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I127 From Main A, InputForceOff_2 B "
                strPrefix = "I"
                i = 64
            Case "Digital Input Force Off (128 ~ 191)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I191 From Main A, InputForceOff_3 B "
                strPrefix = "I"
                i = 128
            Case "Digital Input Force Off (192 ~ 255)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    strOrder = strOrder & "I" & i & ","
                Next
                sSQL = sSQL & strOrder & "I255 From Main A, InputForceOff_4 B "
                strPrefix = "I"
                i = 192

            ' Output force blocks cover only Q0 to Q127, in two tables each.
            Case "Digital Output Force On (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "Q" & i & ","
                Next
                sSQL = sSQL & strOrder & "Q63 From Main A, OutputForceOn_1 B "
                strPrefix = "Q"
                i = 0
            Case "Digital Output Force On (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "Q" & i & ","
                Next
                sSQL = sSQL & strOrder & "Q127 From Main A, OutputForceOn_2 B "
                strPrefix = "Q"
                i = 64

            Case "Digital Output Force Off (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "Q" & i & ","
                Next
                sSQL = sSQL & strOrder & "Q63 From Main A, OutputForceOff_1 B "
                strPrefix = "Q"
                i = 0
            Case "Digital Output Force Off (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "Q" & i & ","
                Next
                sSQL = sSQL & strOrder & "Q127 From Main A, OutputForceOff_2 B "
                strPrefix = "Q"
                i = 64

            ' Digital flags span eight blocks, M0 to M511, in DigitalFlag_1 to DigitalFlag_8.
            Case _digitalFlagLabel & " (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M63 From Main A, DigitalFlag_1 B "
                strPrefix = "M"
                i = 0
            Case _digitalFlagLabel & " (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M127 From Main A, DigitalFlag_2 B "
                strPrefix = "M"
                i = 64
            Case _digitalFlagLabel & " (128 ~ 191)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M191 From Main A, DigitalFlag_3 B "
                strPrefix = "M"
                i = 128
            Case _digitalFlagLabel & " (192 ~ 255)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M255 From Main A, DigitalFlag_4 B "
                strPrefix = "M"
                i = 192
            Case _digitalFlagLabel & " (256 ~ 319)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 256 To 318
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M319 From Main A, DigitalFlag_5 B "
                strPrefix = "M"
                i = 256
            Case _digitalFlagLabel & " (320 ~ 383)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 320 To 382
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M383 From Main A, DigitalFlag_6 B "
                strPrefix = "M"
                i = 320
            Case _digitalFlagLabel & " (384 ~ 447)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 384 To 446
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M447 From Main A, DigitalFlag_7 B "
                strPrefix = "M"
                i = 384
            Case _digitalFlagLabel & " (448 ~ 511)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 448 To 510
                    strOrder = strOrder & "M" & i & ","
                Next
                sSQL = sSQL & strOrder & "M511 From Main A, DigitalFlag_8 B "
                strPrefix = "M"
                i = 448

            ' The RM blocks restart their numbering at 0 but read DigitalFlag_9 to DigitalFlag_12.
            ' The table suffix therefore does not follow from the index, and the prefix RM is what
            ' separates them from the M blocks.
            Case _digitalFlagLabel & " (RM0 ~ RM63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "RM" & i & ","
                Next
                sSQL = sSQL & strOrder & "RM63 From Main A, DigitalFlag_9 B "
                strPrefix = "RM"
                i = 0
            Case _digitalFlagLabel & " (RM64 ~ RM127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "RM" & i & ","
                Next
                sSQL = sSQL & strOrder & "RM127 From Main A, DigitalFlag_10 B "
                strPrefix = "RM"
                i = 64
            Case _digitalFlagLabel & " (RM128 ~ RM191)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    strOrder = strOrder & "RM" & i & ","
                Next
                sSQL = sSQL & strOrder & "RM191 From Main A, DigitalFlag_11 B "
                strPrefix = "RM"
                i = 128
            Case _digitalFlagLabel & " (RM192 ~ RM255)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    strOrder = strOrder & "RM" & i & ","
                Next
                sSQL = sSQL & strOrder & "RM255 From Main A, DigitalFlag_12 B "
                strPrefix = "RM"
                i = 192

            ' Shift registers are a single block of 16 columns, S0 to S15. The loop runs 0 to 14,
            ' so i ends at 15 and is reset to 0.
            Case sShiftRegister
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 14
                    strOrder = strOrder & "S" & i & ","
                Next
                sSQL = sSQL & strOrder & "S15 From Main A, ShiftRegister B "
                strPrefix = "S"
                i = 0
            ' For analog blocks, each column is computed in SQL as the text '0x' joined to the
            ' stored value, then aliased back to its own name. The grid therefore shows
            ' 0x-prefixed values, which ConvertHexDec can rewrite at the end. Analog inputs have
            ' one block of 64, AI0 to AI63.
            Case _analogInputLabel & " (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "'0x'+AI" & i & " as AI" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AI63 as AI63 From Main A, AnalogInput B "
                strPrefix = "AI"
                i = 0
            ' Analog outputs are one block of 32 columns. The loop runs 0 to 30 and leaves i at
            ' 31, so i is reset to 0.
            Case _analogOutputLabel & " (0 ~ 31)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 30
                    strOrder = strOrder & "'0x'+AQ" & i & " as AQ" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AQ31 as AQ31 From Main A, AnalogOutput B "
                strPrefix = "AQ"
                i = 0
            ' Analog flags follow the digital flag layout: eight AM blocks from AnalogFlag_1 to
            ' AnalogFlag_8.
            Case _analogFlagLabel & " (0 ~ 63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM63 as AM63 From Main A, AnalogFlag_1 B "
                strPrefix = "AM"
                i = 0
            Case _analogFlagLabel & " (64 ~ 127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM127 as AM127 From Main A, AnalogFlag_2 B "
                strPrefix = "AM"
                i = 64
            Case _analogFlagLabel & " (128 ~ 191)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM191 as AM191 From Main A, AnalogFlag_3 B "
                strPrefix = "AM"
                i = 128
            Case _analogFlagLabel & " (192 ~ 255)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM255 as AM255 From Main A, AnalogFlag_4 B "
                strPrefix = "AM"
                i = 192
            Case _analogFlagLabel & " (256 ~ 319)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 256 To 318
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM319 as AM319 From Main A, AnalogFlag_5 B "
                strPrefix = "AM"
                i = 256
            Case _analogFlagLabel & " (320 ~ 383)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 320 To 382
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM383 as AM383 From Main A, AnalogFlag_6 B "
                strPrefix = "AM"
                i = 320
            Case _analogFlagLabel & " (384 ~ 447)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 384 To 446
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM447 as AM447 From Main A, AnalogFlag_7 B "
                strPrefix = "AM"
                i = 384
            Case _analogFlagLabel & " (448 ~ 511)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 448 To 510
                    strOrder = strOrder & "'0x'+AM" & i & " as AM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+AM511 as AM511 From Main A, AnalogFlag_8 B "
                strPrefix = "AM"
                i = 448
            ' The RAM blocks restart at index 0 in AnalogFlag_9 to AnalogFlag_12, as the RM blocks
            ' do for digital flags.
            Case _analogFlagLabel & " (RAM0 ~ RAM63)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 0 To 62
                    strOrder = strOrder & "'0x'+RAM" & i & " as RAM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+RAM63 as RAM63 From Main A, AnalogFlag_9 B "
                strPrefix = "RAM"
                i = 0
            Case _analogFlagLabel & " (RAM64 ~ RAM127)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 64 To 126
                    strOrder = strOrder & "'0x'+RAM" & i & " as RAM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+RAM127 as RAM127 From Main A, AnalogFlag_10 B "
                strPrefix = "RAM"
                i = 64
            Case _analogFlagLabel & " (RAM128 ~ RAM191)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 128 To 190
                    strOrder = strOrder & "'0x'+RAM" & i & " as RAM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+RAM191 as RAM191 From Main A, AnalogFlag_11 B "
                strPrefix = "RAM"
                i = 128
            Case _analogFlagLabel & " (RAM192 ~ RAM255)"
                sSQL = "Select A.Date,A.Time,A.COM,A.Firmware,A.SNum,A.ID,A.Status,A.Settings,A.Protocol,"
                For i = 192 To 254
                    strOrder = strOrder & "'0x'+RAM" & i & " as RAM" & i & ","
                Next
                sSQL = sSQL & strOrder & "'0x'+RAM255 as RAM255 From Main A, AnalogFlag_12 B "
                strPrefix = "RAM"
                i = 192
        End Select

        ' The from bound gets ":00" and the to bound ":59", and Between includes both ends, so the
        ' whole last minute is covered. For example, 08:05 to 09:30 selects 08:05:00 through
        ' 09:30:59. The literals are joined with + in SQL, the same way A.Date + A.Time is.
        sSQL = sSQL & "Where A.Date + A.Time Between '" & _
            strDateFrom & "'+'" & strTimeFrom & ":00' And '" & _
            strDateTo & "'+'" & strTimeTo & ":59' And A.SNum='" & strSNum & "' "
        ' Only rows of mType 2 are shown, and the count below uses the same filter.
        sSQL = sSQL & "And mType='2' "

        ' Block tables are matched to Main row by row on date, time and serial number. System info
        ' has no table B, so it gets no join condition.
        If lblSelection.Text <> sSysInfo Then
            sSQL = sSQL & "And A.Date=B.Date And A.Time=B.Time And A.SNum=B.Snum "
        End If
        sSQL = sSQL & strTemp

        ' Mid from position 8 drops the leading "Select " (seven characters), so the inner
        ' statement becomes "Select Top 3001 A.Date,...". Counting at most 3001 rows is enough to
        ' tell whether the limit is exceeded without counting every match. The ORDER BY has not
        ' been appended yet, so it is not part of this count.
        oCmd = New OleDbCommand("Select Count(*) As RowCount From (Select Top 3001 " & Mid(sSQL, 8) & ")", g_cnControl)
        dr = oCmd.ExecuteReader
        dr.Read()
        ' With Option Strict Off, the reader value is converted to Integer implicitly. The reader
        ' is closed before the grid query uses the connection.
        rowCount = dr("RowCount")
        dr.Close()

        ' Limit to 3000 records
        If rowCount > 3000 Then
            ' The query routines are not called, so nothing new is loaded when the limit is
            ' exceeded.
            MsgBox(LoadLangString("9039") & Space(6) & vbCrLf & LoadLangString("9040"), MsgBoxStyle.Exclamation, "ATC")
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Rows come out newest first by date and then time, then by Protocol descending and ID
        ' ascending. The ORDER BY is added only after counting, because the count does not need
        ' it.
        sSQL = sSQL & " Order By A.[Date] Desc, A.[Time] Desc, Protocol Desc, ID"

        ' The dispatch checks the label in order: system info first, then any label containing
        ' sDigital with its spaces removed, then shift register, then any label containing sAnalog
        ' with its spaces removed.
        If lblSelection.Text = sSysInfo Then
            QuerySysInfo(sSQL)
        ElseIf InStr(lblSelection.Text, EliminateSpace(sDigital)) > 0 Then
            QueryDigital(sSQL, strPrefix, i)
        ElseIf lblSelection.Text = sShiftRegister Then
            ' The shift register uses the same digital routine, with prefix S and first index 0.
            QueryDigital(sSQL, strPrefix, i)
        ElseIf InStr(lblSelection.Text, EliminateSpace(sAnalog)) > 0 Then
            ' LockWindowUpdate stops the grid from redrawing while QueryAnalog fills it. The lock
            ' is released by the LockWindowUpdate(0) call further down.
            LockWindowUpdate(CLng(GridDatabase.Handle))
            QueryAnalog(sSQL, strPrefix, i)
        End If

        '  disable column sort ability
        For i = 0 To GridDatabase.ColumnCount - 1
            ' Sorting is switched off for every column, so the grid keeps the order set by the
            ' ORDER BY.
            GridDatabase.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Conversion runs only after the grid is filled, and only when the format group is enabled
        ' and Dec is selected. It acts on the 0x-prefixed text produced above.
        If grpHexDec.Enabled = True AndAlso cboFormatDB.Text = "Dec" Then ConvertHexDec()
        ' This call is reached on every path that gets past the row limit, including paths that
        ' never set a lock, and it releases any redraw lock set before QueryAnalog.
        LockWindowUpdate(0)
        GridDatabase.Focus()
        Cursor = Cursors.Default
        ' The completion message is shown only after the grid has been filled and formatted.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.OkOnly, "ATC")
    End Sub

#End Region

End Class
