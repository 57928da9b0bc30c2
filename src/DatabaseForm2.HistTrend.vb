' Drives the historical trend tab: it lays out the filter controls, loads up to eight pen tags for
' the selected serial number, queries the stored readings for a date and time range, and charts
' them with an Office Web Components chart. SetHistTrendLayout positions the controls and ends by
' calling SetHistPens, which fills the m_arrHistPen labels from TrendHist. cmdPaint_Click counts
' the matching Main rows and picks a window length. It then caches each pen's timestamps and
' values in m_arrHistoricalX and m_arrHistoricalValue and sizes hscDisplay. PaintHistTrend charts
' only the window that starts at hscDisplay.Value, and the scroll bar and chart-type options run
' it again, though none of them paint while hscDisplay.Maximum is 0.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Owc11

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places every filter, pen and chart control at fixed pixel bounds inside its group box,
    ''' applies the shared fonts and localized captions, then loads the pen labels. The chart fills
    ''' the tab minus fixed margins, so it follows SSTabMain's size at the moment this runs.
    ''' </summary>
    Private Sub SetHistTrendLayout()
        GroupBox21.SetBounds(9, 10, 309, 46)
        GroupBox21.Font = g_fFontA8
        GroupBox21.Text = " " & LoadLangString("1102") & " "
        cboYearFrom.SetBounds(6, 17, 61, 23)
        cboYearFrom.Font = g_fFontA9
        cboYearFrom.SelectionLength = 0
        cboMonthFrom.SetBounds(71, 17, 51, 23)
        cboMonthFrom.Font = g_fFontA9
        cboMonthFrom.SelectionLength = 0
        cboDayFrom.SetBounds(126, 17, 51, 23)
        cboDayFrom.Font = g_fFontA9
        cboDayFrom.SelectionLength = 0

        Label10.SetBounds(180, 21, 14, 15)
        Label10.Font = g_fFontA9

        cboHourFrom.SetBounds(197, 17, 51, 23)
        cboHourFrom.Font = g_fFontA9
        cboHourFrom.SelectionLength = 0
        cboMinFrom.SetBounds(252, 17, 51, 23)
        cboMinFrom.Font = g_fFontA9
        cboMinFrom.SelectionLength = 0

        GroupBox20.SetBounds(324, 10, 309, 46)
        GroupBox20.Font = g_fFontA8
        GroupBox20.Text = " " & LoadLangString("1103") & " "
        cboYearTo.SetBounds(6, 17, 61, 23)
        cboYearTo.Font = g_fFontA9
        cboYearTo.SelectionLength = 0
        cboMonthTo.SetBounds(71, 17, 51, 23)
        cboMonthTo.Font = g_fFontA9
        cboMonthTo.SelectionLength = 0
        cboDayTo.SetBounds(126, 17, 51, 23)
        cboDayTo.Font = g_fFontA9
        cboDayTo.SelectionLength = 0

        Label9.SetBounds(180, 21, 14, 15)
        Label9.Font = g_fFontA9

        cboHourTo.SetBounds(197, 17, 51, 23)
        cboHourTo.Font = g_fFontA9
        cboHourTo.SelectionLength = 0
        cboMinTo.SetBounds(252, 17, 51, 23)
        cboMinTo.Font = g_fFontA9
        cboMinTo.SelectionLength = 0

        GroupBox19.SetBounds(638, 10, 72, 46)
        GroupBox19.Font = g_fFontA8
        cboCOM.SetBounds(6, 17, 60, 23)
        cboCOM.Font = g_fFontA9
        cboCOM.SelectionLength = 0
        GroupBox14.SetBounds(715, 10, 77, 46)
        GroupBox14.Font = g_fFontA8
        GroupBox14.Text = " " & LoadLangString("0131") & " "
        cboFirmware.SetBounds(6, 17, 65, 23)
        cboFirmware.Font = g_fFontA9
        cboFirmware.SelectionLength = 0

        GroupBox23.SetBounds(9, 62, 230, 46)
        GroupBox23.Font = g_fFontA8
        GroupBox23.Text = " " & LoadLangString("0132") & " "
        cboSNum.SetBounds(6, 17, 218, 23)
        cboSNum.Font = g_fFontA9
        cboSNum.SelectionLength = 0
        GroupBox18.SetBounds(246, 62, 72, 46)
        GroupBox18.Font = g_fFontC8
        cboID.SetBounds(6, 17, 60, 23)
        cboID.Font = g_fFontA9
        cboID.SelectionLength = 0
        GroupBox13.SetBounds(324, 62, 114, 46)
        GroupBox13.Font = g_fFontA8
        cboStatus.SetBounds(6, 17, 102, 23)
        cboStatus.Font = g_fFontA9
        cboStatus.SelectionLength = 0
        GroupBox12.SetBounds(443, 62, 112, 46)
        GroupBox12.Font = g_fFontA8
        cboSettings.SetBounds(6, 17, 100, 23)
        cboSettings.Font = g_fFontA9
        cboSettings.SelectionLength = 0
        GroupBox11.SetBounds(560, 62, 73, 46)
        GroupBox11.Font = g_fFontA8
        cboProtocol.SetBounds(6, 17, 61, 23)
        cboProtocol.Font = g_fFontA9
        cboProtocol.SelectionLength = 0
        GroupBox16.SetBounds(637, 62, 73, 46)
        GroupBox16.Font = g_fFontA8
        cboConnect.SetBounds(6, 17, 61, 23)
        cboConnect.Font = g_fFontA9
        cboConnect.SelectionLength = 0
        GroupBox27.SetBounds(715, 62, 77, 46)
        GroupBox27.Font = g_fFontA8
        cboMode.SetBounds(6, 17, 65, 23)
        cboMode.Font = g_fFontA9
        cboMode.SelectionLength = 0
        GroupBox26.SetBounds(798, 62, 112, 46)
        GroupBox26.Font = g_fFontC8
        cboIP.SetBounds(6, 17, 100, 23)
        cboIP.Font = g_fFontA9
        cboIP.SelectionLength = 0

        GroupBox17.SetBounds(9, 114, 430, 71)
        GroupBox17.Font = g_fFontA8
        GroupBox17.Text = " " & LoadLangString("0253") & " "
        Label7.SetBounds(7, 21, 193, 15)
        Label7.Font = g_fFontA8
        Label7.Text = LoadLangString("0254")

        opt30.SetBounds(208, 19, 37, 19)
        opt30.Font = g_fFontA8
        opt60.SetBounds(247, 19, 37, 19)
        opt60.Font = g_fFontA8
        opt90.SetBounds(286, 19, 37, 19)
        opt90.Font = g_fFontA8
        opt120.SetBounds(325, 19, 43, 19)
        opt120.Font = g_fFontA8
        hscDisplay.SetBounds(9, 44, 178, 18)
        lblDisplay.Location = New System.Drawing.Point(194, 46)
        lblDisplay.Font = g_fFontA8
        lblDisplay.Text = LoadLangString("0255")

        GroupBox22.SetBounds(445, 114, 392, 71)
        GroupBox22.Font = g_fFontA8
        GroupBox22.Text = " " & LoadLangString("0256") & " "
        ' The eight info buttons and pen labels form a 4-by-2 grid with columns 88 pixels apart;
        ' button N sits just left of lblPenN, whose text its click handler passes to TagInfo.
        cmdTagInfo01.SetBounds(10, 18, 20, 20)
        cmdTagInfo01.Font = g_fFontA675
        cmdTagInfo02.SetBounds(98, 18, 20, 20)
        cmdTagInfo02.Font = g_fFontA675
        cmdTagInfo03.SetBounds(186, 18, 20, 20)
        cmdTagInfo03.Font = g_fFontA675
        cmdTagInfo04.SetBounds(274, 18, 20, 20)
        cmdTagInfo04.Font = g_fFontA675
        cmdTagInfo05.SetBounds(10, 43, 20, 20)
        cmdTagInfo05.Font = g_fFontA675
        cmdTagInfo06.SetBounds(98, 43, 20, 20)
        cmdTagInfo06.Font = g_fFontA675
        cmdTagInfo07.SetBounds(186, 43, 20, 20)
        cmdTagInfo07.Font = g_fFontA675
        cmdTagInfo08.SetBounds(274, 43, 20, 20)
        cmdTagInfo08.Font = g_fFontA675
        ToolTip1.SetToolTip(cmdTagInfo01, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo02, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo03, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo04, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo05, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo06, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo07, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo08, LoadLangString("0234"))

        lblPen1.SetBounds(31, 21, 58, 15)
        lblPen1.Font = g_fFontC9
        lblPen2.SetBounds(119, 21, 58, 15)
        lblPen2.Font = g_fFontC9
        lblPen3.SetBounds(207, 21, 58, 15)
        lblPen3.Font = g_fFontC9
        lblPen4.SetBounds(295, 21, 58, 15)
        lblPen4.Font = g_fFontC9
        lblPen5.SetBounds(31, 46, 58, 15)
        lblPen5.Font = g_fFontC9
        lblPen6.SetBounds(119, 46, 58, 15)
        lblPen6.Font = g_fFontC9
        lblPen7.SetBounds(207, 46, 58, 15)
        lblPen7.Font = g_fFontC9
        lblPen8.SetBounds(295, 46, 58, 15)
        lblPen8.Font = g_fFontC9
        cmdSetPens.SetBounds(361, 30, 23, 23)
        ToolTip1.SetToolTip(cmdSetPens, LoadLangString("0265"))

        GroupBox10.SetBounds(915, 10, 120, 98)
        GroupBox10.Font = g_fFontA8
        GroupBox10.Text = " " & LoadLangString("0250") & " "
        optLine.SetBounds(9, 30, 46, 19)
        optLine.Font = g_fFontA8
        optLine.Text = LoadLangString("0251")
        optColumn.SetBounds(9, 58, 63, 19)
        optColumn.Font = g_fFontA8
        optColumn.Text = LoadLangString("0252")
        cmdPaint.SetBounds(78, 36, 33, 33)
        ToolTip1.SetToolTip(cmdPaint, LoadLangString("0259"))

        ' The chart starts at top 196, below the filter and pen group boxes, and its height and
        ' width are taken from SSTabMain less fixed margins.
        AxChartSpace1.Location = New System.Drawing.Point(9, 196)
        AxChartSpace1.Height = SSTabMain.Height - 231
        AxChartSpace1.Width = SSTabMain.Width - 27
        ' PictureBox1 is a white cover inset 3 pixels inside the chart's border; it hides the
        ' empty chart until cmdPaint_Click has data and sets it invisible.
        PictureBox1.BackColor = Color.White
        PictureBox1.Visible = True
        PictureBox1.Height = AxChartSpace1.Height - 6
        PictureBox1.Width = AxChartSpace1.Width - 6
        PictureBox1.Top = AxChartSpace1.Top + 3
        PictureBox1.Left = AxChartSpace1.Left + 3

        SetHistPens()

    End Sub

    ''' <summary>
    ''' Reads the TrendHist rows for the serial number in cboSNum, ordered by Pen, and writes each
    ''' row's sData into the next pen label, so the first row goes to lblPen1, the second to lblPen2
    ''' and so on. Labels past the number of rows keep whatever text they already had.
    ''' </summary>
    Private Sub SetHistPens()
        Dim i As Integer
        Dim sSql As String
        Dim cmd As OleDbCommand
        Dim rsTemp As OleDbDataReader

        i = 0

        sSql = "Select * From TrendHist" & " Where SNum=?" & " Order By Pen"
        ' OleDb binds ? placeholders by position, so the parameter name is only a label and the
        ' order of AddWithValue calls is what matters.
        cmd = New OleDbCommand(sSql, g_cnControl)
        cmd.Parameters.AddWithValue("@SNum", cboSNum.Text)
        rsTemp = cmd.ExecuteReader()

        ' m_arrHistPen is used from index 1 to 8 so pen numbers match label numbers; it is filled
        ' on the first call and then reused by cmdPaint_Click and PaintHistTrend.
        If m_arrHistPen(1) Is Nothing Then
            m_arrHistPen(1) = lblPen1
            m_arrHistPen(2) = lblPen2
            m_arrHistPen(3) = lblPen3
            m_arrHistPen(4) = lblPen4
            m_arrHistPen(5) = lblPen5
            m_arrHistPen(6) = lblPen6
            m_arrHistPen(7) = lblPen7
            m_arrHistPen(8) = lblPen8
        End If
        Do While (rsTemp.Read())
            i = i + 1
            m_arrHistPen(i).Text = rsTemp.Item("sData").ToString
        Loop

        rsTemp.Close()

        ' A new pen set makes any drawn trend obsolete, so the chart is cleared and the cover
        ' shown again.
        AxChartSpace1.Clear()
        PictureBox1.Visible = True

    End Sub

    ''' <summary>
    ''' Each info button passes its own pen label's text to TagInfo; the eight handlers differ only
    ''' in which label they read.
    ''' </summary>
    Private Sub cmdTagInfo01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo01.Click
        TagInfo(lblPen1.Text)
    End Sub

    Private Sub cmdTagInfo02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo02.Click
        TagInfo(lblPen2.Text)
    End Sub

    Private Sub cmdTagInfo03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo03.Click
        TagInfo(lblPen3.Text)
    End Sub

    Private Sub cmdTagInfo04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo04.Click
        TagInfo(lblPen4.Text)
    End Sub

    Private Sub cmdTagInfo05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo05.Click
        TagInfo(lblPen5.Text)
    End Sub


    Private Sub cmdTagInfo06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo06.Click
        TagInfo(lblPen6.Text)
    End Sub

    Private Sub cmdTagInfo07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo07.Click
        TagInfo(lblPen7.Text)
    End Sub

    Private Sub cmdTagInfo08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo08.Click
        TagInfo(lblPen8.Text)
    End Sub

    ''' <summary>
    ''' Runs the trend query for the chosen range and serial number. It counts the matching Main
    ''' rows, refuses more than 3000, picks the window length and which window options are
    ''' available, loads each valid pen's data into the cached arrays, resets the scroll bar and
    ''' paints the first window.
    ''' </summary>
    Private Sub cmdPaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaint.Click
        Dim i As Integer
        Dim sSql As String
        Dim cmd As OleDbCommand
        Dim sPenName As String
        Dim sTable As String
        Dim sArea As String
        Dim rsQuery As OleDbDataReader
        Dim rsHistTrend() As OleDbDataReader
        Dim iPen As Integer
        Dim iAddr As Integer
        Dim sAddr As String
        Dim sCondition As String

        ' Nothing can be queried without the controller database, so the message names
        ' f_sDatabaseFile and the click ends.
        If Not g_flgARControllerFound Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), 16 + 0, "ATC")
            Exit Sub
        End If

        i = 0

        ' The inner Top 3001 caps the count at 3001, which is enough to tell whether the range
        ' passes the 3000-row limit checked below.
        sSql = "Select Count(*) As RowCount From (Select Top 3001 Date" & " From Main A Where Date + Time Between ?+? And ?+? And A.SNum=? "

        ' The same condition text from GetSqlCondition is appended to this count and to every pen
        ' query, so the count matches the rows the pen queries return.
        sCondition = GetSqlCondition("HistTrend")
        sSql = sSql & sCondition & ")"

        cmd = New OleDbCommand(sSql, g_cnControl)
        ' The four range values fill the ?+? pairs in order: start date and time, then end date
        ' and time. The start uses second 00 and the end second 59, so minutes 10 to 25 cover
        ' hh:10:00 through hh:25:59 and the whole end minute is included.
        cmd.Parameters.AddWithValue("@DateFrom", cboYearFrom.Text & "-" & cboMonthFrom.Text & "-" & cboDayFrom.Text)
        cmd.Parameters.AddWithValue("@TimeFrom", cboHourFrom.Text & ":" & cboMinFrom.Text & ":00")
        cmd.Parameters.AddWithValue("@DateTo", cboYearTo.Text & "-" & cboMonthTo.Text & "-" & cboDayTo.Text)
        cmd.Parameters.AddWithValue("@TimeTo", cboHourTo.Text & ":" & cboMinTo.Text & ":59")
        cmd.Parameters.AddWithValue("@SNum", cboSNum.Text)
        rsQuery = cmd.ExecuteReader()
        rsQuery.Read()
        ' m_iQueryCount is kept in a field because it also sizes the cached arrays and the scroll
        ' range further down.
        m_iQueryCount = CInt(rsQuery.Item("RowCount"))
        rsQuery.Close()
        ' Over 3000 rows aborts, 0 resets the tab to its empty state, and up to 30 shows every row
        ' at once with no window options. Above 30 uses a 30-row window with opt30 checked, and
        ' each larger option is enabled only once the count exceeds it; for example 75 rows
        ' enables opt30 and opt60 but not opt90 or opt120.
        If m_iQueryCount > 3000 Then
            MsgBox(LoadLangString("9039") & Space(6) & vbCrLf & LoadLangString("9040"), 48 + 0, "ATC")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        ElseIf m_iQueryCount = 0 Then
            AxChartSpace1.Clear()
            opt30.Enabled = False
            opt60.Enabled = False
            opt90.Enabled = False
            opt120.Enabled = False
            ' Maximum 0 marks the no-data state that the scroll and chart-type handlers test
            ' before painting.
            hscDisplay.Maximum = 0
            hscDisplay.Value = 0
            PictureBox1.Visible = True
            GroupBox17.Text = " " & LoadLangString("0253") & " "
            lblDisplay.Text = LoadLangString("0255")
            MsgBox(LoadLangString("0311") & Space(6), 0 + 0, "ATC")
            Exit Sub
        ElseIf m_iQueryCount <= 30 Then
            m_iHistTrendLength = m_iQueryCount
            opt30.Enabled = False
            opt60.Enabled = False
            opt90.Enabled = False
            opt120.Enabled = False
        ElseIf m_iQueryCount <= 60 Then
            m_iHistTrendLength = 30
            opt30.Checked = True
            opt30.Enabled = True
            opt60.Enabled = False
            opt90.Enabled = False
            opt120.Enabled = False
        ElseIf m_iQueryCount <= 90 Then
            m_iHistTrendLength = 30
            opt30.Checked = True
            opt30.Enabled = True
            opt60.Enabled = True
            opt90.Enabled = False
            opt120.Enabled = False
        ElseIf m_iQueryCount <= 120 Then
            m_iHistTrendLength = 30
            opt30.Checked = True
            opt30.Enabled = True
            opt60.Enabled = True
            opt90.Enabled = True
            opt120.Enabled = False
        Else
            m_iHistTrendLength = 30
            opt30.Checked = True
            opt30.Enabled = True
            opt60.Enabled = True
            opt90.Enabled = True
            opt120.Enabled = True
        End If

        ' Data is present from here on, so the cover over the chart is removed before painting.
        PictureBox1.Visible = False

        sTable = ""
        ' rsHistTrend is sized 0 to 8 so its index matches the pen number; slot 0 is not used.
        ReDim rsHistTrend(8)
        For iPen = 1 To 8
            sPenName = m_arrHistPen(iPen).Text

            ' A pen is skipped when its label is "None", when nothing follows the two-letter
            ' prefix, when the rest is not numeric, or when the prefix is not AI, AQ or AM.
            If sPenName = "None" Then GoTo CheckSelectedHistTrend
            ' Clearing the cache before the checks below means a rejected pen has Nothing in
            ' m_arrHistoricalX, which PaintHistTrend treats as a pen with no data.
            m_arrHistoricalX(iPen) = Nothing

            sArea = Strings.Left(sPenName, 2)
            sAddr = Mid(sPenName, 3)
            If Len(sAddr) = 0 Then GoTo CheckSelectedHistTrend
            If Not IsNumeric(sAddr) Then
                GoTo CheckSelectedHistTrend
            Else
                iAddr = CInt(sAddr)
                ' Rebuilding the name from the parsed number drops leading zeros, so "AI007"
                ' becomes the column name "AI7".
                sPenName = sArea & Val(iAddr)
            End If

            ' The two-letter prefix picks the value table. AM addresses are spread over eight
            ' tables of 64 each; for example AM130 falls in 128 to 191 and is read from
            ' AnalogFlag_3.
            Select Case sArea
                Case "AI"
                    sTable = "AnalogInput"
                Case "AQ"
                    sTable = "AnalogOutput"
                Case "AM"
                    sTable = "AnalogFlag"
                    Select Case iAddr
                        Case 0 To 63
                            sTable = sTable & "_1"
                        Case 64 To 127
                            sTable = sTable & "_2"
                        Case 128 To 191
                            sTable = sTable & "_3"
                        Case 192 To 255
                            sTable = sTable & "_4"
                        Case 256 To 319
                            sTable = sTable & "_5"
                        Case 320 To 383
                            sTable = sTable & "_6"
                        Case 384 To 447
                            sTable = sTable & "_7"
                        Case 448 To 511
                            sTable = sTable & "_8"
                    End Select
                Case Else
                    GoTo CheckSelectedHistTrend
            End Select

            ' The pen's column is joined to Main on date, time and serial number and sorted by
            ' date and time, so index 0 of each cache holds the earliest reading.
            sSql = "Select A.Date,B.Time," & sPenName & " From Main A, " & sTable & " B" & " Where A.Date + A.Time Between ?+? And ?+? And A.Date=B.Date And A.Time=B.Time" & " And A.SNum=B.Snum "

            sSql = sSql & sCondition & " Order By A.Date, A.Time"
            cmd = New OleDbCommand(sSql, g_cnControl)
            cmd.Parameters.AddWithValue("@DateFrom", cboYearFrom.Text & "-" & cboMonthFrom.Text & "-" & cboDayFrom.Text)
            cmd.Parameters.AddWithValue("@TimeFrom", cboHourFrom.Text & ":" & cboMinFrom.Text & ":00")
            cmd.Parameters.AddWithValue("@DateTo", cboYearTo.Text & "-" & cboMonthTo.Text & "-" & cboDayTo.Text)
            cmd.Parameters.AddWithValue("@TimeTo", cboHourTo.Text & ":" & cboMinTo.Text & ":59")
            rsHistTrend(iPen) = cmd.ExecuteReader()
            Try

            ' Both caches are sized to the counted total, so every pen's arrays have the same
            ' length and the window offsets used by PaintHistTrend index them alike.
            ReDim m_arrHistoricalX(iPen)(m_iQueryCount - 1)
            ReDim m_arrHistoricalValue(iPen)(m_iQueryCount - 1)

            i = 0
            If rsHistTrend(iPen).HasRows() Then
                Do While (rsHistTrend(iPen).Read())
                    ' Each category label is the date and time on two lines. Values go through
                    ' GetHexValue, and any result that is not numeric is stored as 0.
                    m_arrHistoricalX(iPen)(i) = rsHistTrend(iPen).Item("Date") & vbCrLf & rsHistTrend(iPen).Item("Time")
                    If IsNumeric(GetHexValue(rsHistTrend(iPen).Item(sPenName).ToString)) Then
                        m_arrHistoricalValue(iPen)(i) = GetHexValue(rsHistTrend(iPen).Item(sPenName).ToString)
                    Else
                        m_arrHistoricalValue(iPen)(i) = 0
                    End If
                    i = i + 1
                Loop
            End If

            Finally
                ' Finally closes each pen's reader even if filling the arrays throws, so the next
                ' command on g_cnControl does not meet a reader that is still open.
                rsHistTrend(iPen).Close()
            End Try

CheckSelectedHistTrend:
        Next iPen

        m_flgExitDisplayValueChanged = True
        ' Maximum is set 9 above the last start offset, m_iQueryCount - m_iHistTrendLength,
        ' because a scroll bar's user-reachable Value stops at Maximum - LargeChange + 1. With a
        ' LargeChange of 10 the last window ends on the last row: 45 rows and a 30-row window give
        ' Maximum 24, a top Value of 15 and a last window of rows 16 ~ 45.
        If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
            hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
        Else
            hscDisplay.Maximum = m_iQueryCount
        End If
        ' ValueChanged is suppressed while the range is reset, so the explicit paint below draws
        ' the first window.
        hscDisplay.Value = 0
        m_flgExitDisplayValueChanged = False

        PaintHistTrend()

        ' Window numbers are 1-based; after the reset the window is 1 to m_iHistTrendLength, and
        ' the group caption adds the total row count.
        lblDisplay.Text = LoadLangString("0255") & " 1 ~ " & m_iHistTrendLength
        GroupBox17.Text = " " & LoadLangString("0253") & " (" & CStr(m_iQueryCount) & " " & LoadLangString("1104") & ") "

        MsgBox(LoadLangString("0257") & Space(6), 0 + 0, "ATC")
    End Sub

    ''' <summary>
    ''' Repaints for the new scroll position, but not when no data is loaded or while cmdPaint_Click
    ''' is resetting the range.
    ''' </summary>
    Private Sub hscDisplay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hscDisplay.ValueChanged
        If hscDisplay.Maximum = 0 OrElse m_flgExitDisplayValueChanged Then Exit Sub

        PaintHistTrend()

    End Sub

    ''' <summary>
    ''' Switching chart type redraws the current window in the new type; with no data loaded there
    ''' is nothing to draw.
    ''' </summary>
    Private Sub optLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLine.Click
        If hscDisplay.Maximum = 0 Then Exit Sub

        PaintHistTrend()

    End Sub

    Private Sub optColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optColumn.Click
        If hscDisplay.Maximum = 0 Then Exit Sub

        PaintHistTrend()

    End Sub

    ''' <summary>
    ''' Rebuilds the chart from the cached arrays: for each pen with data it copies the
    ''' m_iHistTrendLength points starting at hscDisplay.Value into local arrays and adds them as
    ''' one series. Series indexes run 0, 1, 2 without gaps over the pens drawn, while colour and
    ''' the "Pen" name follow the pen number, so pen 3 stays red even when pens 1 and 2 are skipped.
    ''' </summary>
    Private Sub PaintHistTrend()
        Dim arrHistoricalX(8)()
        Dim arrHistoricalValue(8)()
        Dim oChart As ChChart
        Dim iIndex As Integer
        Dim arrColors As String() = New String(7) {"Blue", "DarkRed", "Red", "DarkOliveGreen", "BlueViolet", "Orange", "Magenta", "SteelBlue"}
        Dim j As Integer
        Dim s As ChSeries
        Dim i As Integer

        AxChartSpace1.Clear()

        ' The previous chart is removed and a fresh one added, so series from an earlier window or
        ' pen set never remain.
        oChart = AxChartSpace1.Charts.Add(0)
        If optLine.Checked Then
            oChart.Type = ChartChartTypeEnum.chChartTypeLine
        ElseIf optColumn.Checked Then
            oChart.Type = ChartChartTypeEnum.chChartTypeColumnClustered
        End If
        iIndex = -1
        For j = 1 To 8
            ' The local arrays are resized on every pass, even for skipped pens, so each series
            ' receives exactly m_iHistTrendLength points.
            ReDim arrHistoricalX(j)(m_iHistTrendLength - 1)
            ReDim arrHistoricalValue(j)(m_iHistTrendLength - 1)
            If m_arrHistPen(j).Text = "None" OrElse m_arrHistoricalX(j) Is Nothing Then
                GoTo CheckSelectedHistTrend
            End If

            iIndex = iIndex + 1

            For i = 0 To m_iHistTrendLength - 1
                ' The offset i + hscDisplay.Value selects the window; Value 15 with a 30-row
                ' window copies cached indexes 15 to 44.
                arrHistoricalX(j)(i) = m_arrHistoricalX(j)(i + hscDisplay.Value)
                arrHistoricalValue(j)(i) = m_arrHistoricalValue(j)(i + hscDisplay.Value)
            Next

            s = oChart.SeriesCollection.Add(iIndex)
            oChart.SeriesCollection.Item(iIndex).Line.Color = arrColors(j - 1)
            oChart.SeriesCollection.Item(iIndex).Interior.Color = arrColors(j - 1)
            s.SetData(ChartDimensionsEnum.chDimSeriesNames, -1, "Pen" & CStr(j))
            s.SetData(ChartDimensionsEnum.chDimCategories, -1, arrHistoricalX(j))
            s.SetData(ChartDimensionsEnum.chDimValues, -1, arrHistoricalValue(j))

CheckSelectedHistTrend:
        Next j

        ' Shows the 1-based rows in view; Value 15 with a 30-row window reads "16 ~ 45".
        lblDisplay.Text = LoadLangString("0255") & " " & CStr(hscDisplay.Value + 1) & " ~ " & CStr(hscDisplay.Value + m_iHistTrendLength)

    End Sub

    ''' <summary>
    ''' The date and time combos are made selection-only: KeyDown swallows Delete and KeyPress
    ''' replaces each typed character with a null character. The user can pick from the list but not
    ''' edit the text that cmdPaint_Click builds into query parameters, and the other combo handlers
    ''' below repeat this pattern.
    ''' </summary>
    Private Sub cboYearFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYearFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If

    End Sub

    Private Sub cboYearFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboYearFrom.KeyPress
        e.KeyChar = vbNullChar
    End Sub


    Private Sub cboMonthFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonthFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMonthFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthFrom.KeyPress
        e.KeyChar = vbNullChar
    End Sub

    Private Sub cboDayFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDayFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDayFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDayFrom.KeyPress
        e.KeyChar = vbNullChar
    End Sub

    Private Sub cboYearTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYearTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboYearTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboYearTo.KeyPress
        e.KeyChar = vbNullChar
    End Sub

    Private Sub cboMonthTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonthTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMonthTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthTo.KeyPress
        e.KeyChar = vbNullChar
    End Sub

    Private Sub cboDayTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDayTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDayTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDayTo.KeyPress
        e.KeyChar = vbNullChar
    End Sub

    Private Sub cboHourFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHourFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub
End Class
