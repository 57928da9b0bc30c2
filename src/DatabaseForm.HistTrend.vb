' Builds the historical trend tab: it lays out the date-range, filter and pen controls, loads the
' eight pen tags stored for the selected serial number, and draws up to eight series on an Office
' Web Components chart. cmdPaint_Click first counts matching rows and refuses ranges above 3000
' rows. It then reads one column per pen into the m_arrHistoricalX and m_arrHistoricalValue
' arrays, indexed by pen number. PaintHistTrend only copies a window of m_iHistTrendLength points
' out of those arrays, starting at the scroll offset. The scroll, Line and Column handlers
' therefore redraw without querying the database again. A white PictureBox covers the chart
' whenever no trend is loaded.
Option Strict Off
Option Explicit On


Partial Public Class DatabaseForm
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Sizes and positions every control on the trend tab, sets fonts and localized captions, and
    ''' ends by loading the pen labels. The chart and its cover are sized from SSTabMain, so this
    ''' must run after SSTabMain has its final size.
    ''' </summary>
    Private Sub SetHistTrendLayout()
        GroupBox21.SetBounds(9, 10, 309, 46)
        GroupBox21.Font = g_fFontA8
        GroupBox21.Text = " " & LoadLangString("1102") & " " 'From
        
        cboYearFrom.SetBounds(6, 17, 61, 23)
        cboYearFrom.Font = g_fFontA9
        ' Setting SelectionLength to 0 clears any highlighted text in each combo box. The same
        ' step is repeated for every combo below.
        cboYearFrom.SelectionLength = 0

        cboMonthFrom.SetBounds(71, 17, 51, 23)
        cboMonthFrom.Font = g_fFontA9
        cboMonthFrom.SelectionLength = 0

        cboDayFrom.SetBounds(126, 17, 51, 23)
        cboDayFrom.Font = g_fFontA9
        cboDayFrom.SelectionLength = 0
        Label10.SetBounds(180, 21, 14, 15)
        Label1.Font = g_fFontA9

        cboHourFrom.SetBounds(197, 17, 51, 23)
        cboHourFrom.Font = g_fFontA9
        cboHourFrom.SelectionLength = 0

        cboMinFrom.SetBounds(252, 17, 51, 23)
        cboMinFrom.Font = g_fFontA9
        cboMinFrom.SelectionLength = 0

        GroupBox20.SetBounds(324, 10, 309, 46)
        GroupBox20.Font = g_fFontA8
        GroupBox20.Text = " " & LoadLangString("1103") & " " 'To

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

        GroupBox14.SetBounds(9, 62, 77, 46)
        GroupBox14.Font = g_fFontA8
        GroupBox14.Text = " " & LoadLangString("0131") & " " 'Firmware

        cboFirmware.SetBounds(6, 17, 65, 23)
        cboFirmware.Font = g_fFontA9
        cboFirmware.SelectionLength = 0

        GroupBox23.SetBounds(90, 62, 230, 46)
        GroupBox23.Font = g_fFontA8
        GroupBox23.Text = " " & LoadLangString("0132") & " " 'Serial Number

        cboSNum.SetBounds(6, 17, 218, 23)
        cboSNum.Font = g_fFontA9
        cboSNum.SelectionLength = 0

        GroupBox18.SetBounds(324, 62, 72, 46)
        GroupBox18.Font = g_fFontA8

        cboID.SetBounds(6, 17, 60, 23)
        cboID.Font = g_fFontA9
        cboID.SelectionLength = 0

        GroupBox13.SetBounds(400, 62, 116, 46)
        GroupBox13.Font = g_fFontA8

        cboStatus.SetBounds(6, 17, 104, 23)
        cboStatus.Font = g_fFontA9
        cboStatus.SelectionLength = 0

        GroupBox12.SetBounds(520, 62, 114, 46)
        GroupBox12.Font = g_fFontA8

        cboSettings.SetBounds(6, 17, 102, 23)
        cboSettings.Font = g_fFontA9
        cboSettings.SelectionLength = 0

        GroupBox11.SetBounds(638, 62, 73, 46)
        GroupBox11.Font = g_fFontA8

        cboProtocol.SetBounds(6, 17, 61, 23)
        cboProtocol.Font = g_fFontA9
        cboProtocol.SelectionLength = 0

        GroupBox17.SetBounds(9, 114, 430, 71)
        GroupBox17.Font = g_fFontA8
        GroupBox17.Text = " " & LoadLangString("0253") & " " 'Size Restriction
        Label7.SetBounds(7, 21, 193, 15)
        Label7.Font = g_fFontA8
        Label7.Text = LoadLangString("0254") 'Display Lines
        ' These four window-length choices are enabled or disabled by cmdPaint_Click according to
        ' how many rows the query returns.
        Length30Option.SetBounds(208, 19, 37, 19)
        Length30Option.Font = g_fFontA8
        Length60Option.SetBounds(247, 19, 37, 19)
        Length60Option.Font = g_fFontA8
        Length90Option.SetBounds(286, 19, 37, 19)
        Length90Option.Font = g_fFontA8
        Length120Option.SetBounds(325, 19, 43, 19)
        Length120Option.Font = g_fFontA8
        ' The scroll value is the zero-based start offset of the visible window in the loaded
        ' data.
        hscDisplay.SetBounds(9, 44, 178, 18)
        lblDisplay.Location = New System.Drawing.Point(194, 46)
        lblDisplay.Font = g_fFontA8
        lblDisplay.Text = LoadLangString("0255") ' Display

        GroupBox22.SetBounds(445, 114, 392, 71)
        GroupBox22.Font = g_fFontA8
        GroupBox22.Text = " " & LoadLangString("0256") & " " 'Pen

        cmdTagInfo01.SetBounds(10, 18, 20, 20)
        cmdTagInfo01.Font = g_fFontA625
        cmdTagInfo02.SetBounds(98, 18, 20, 20)
        cmdTagInfo02.Font = g_fFontA625
        cmdTagInfo03.SetBounds(186, 18, 20, 20)
        cmdTagInfo03.Font = g_fFontA625
        cmdTagInfo04.SetBounds(274, 18, 20, 20)
        cmdTagInfo04.Font = g_fFontA625

        cmdTagInfo05.SetBounds(10, 43, 20, 20)
        cmdTagInfo05.Font = g_fFontA625
        cmdTagInfo06.SetBounds(98, 43, 20, 20)
        cmdTagInfo06.Font = g_fFontA625
        cmdTagInfo07.SetBounds(186, 43, 20, 20)
        cmdTagInfo07.Font = g_fFontA625
        cmdTagInfo08.SetBounds(274, 43, 20, 20)
        cmdTagInfo08.Font = g_fFontA625

        ' All eight pen buttons share one tooltip. Each button passes the text of the pen label
        ' beside it to TagInfo.
        ToolTip1.SetToolTip(cmdTagInfo01, LoadLangString("0234")) 'Tag Information
        ToolTip1.SetToolTip(cmdTagInfo02, LoadLangString("0234")) 'Tag Information
        ToolTip1.SetToolTip(cmdTagInfo03, LoadLangString("0234")) 'Tag Information
        ToolTip1.SetToolTip(cmdTagInfo04, LoadLangString("0234")) 'Tag Information
        ToolTip1.SetToolTip(cmdTagInfo05, LoadLangString("0234")) 'Tag Information
        ToolTip1.SetToolTip(cmdTagInfo06, LoadLangString("0234")) 'Tag Information
        ToolTip1.SetToolTip(cmdTagInfo07, LoadLangString("0234")) 'Tag Information
        ToolTip1.SetToolTip(cmdTagInfo08, LoadLangString("0234")) 'Tag Information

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
        ToolTip1.SetToolTip(cmdSetPens, LoadLangString("0265")) ' Set Pens

        GroupBox10.SetBounds(717, 10, 120, 98)
        GroupBox10.Font = g_fFontA8
        GroupBox10.Text = " " & LoadLangString("0250") & " " ' Chart Type
        optLine.SetBounds(9, 30, 46, 19)
        optLine.Font = g_fFontA8
        optLine.Text = LoadLangString("0251") 'Line
        optColumn.SetBounds(9, 58, 63, 19)
        optColumn.Font = g_fFontA8
        optColumn.Text = LoadLangString("0252") 'Column 

        cmdPaint.SetBounds(78, 36, 33, 33)
        ToolTip1.SetToolTip(cmdPaint, LoadLangString("0259")) 'Ready to Draw

        ' The chart starts below the control rows, which end at y = 185. It takes the rest of the
        ' tab: 27 px narrower and 231 px shorter than SSTabMain.
        AxChartSpace1.Location = New System.Drawing.Point(9, 196)
        AxChartSpace1.Height = SSTabMain.Height - 231
        AxChartSpace1.Width = SSTabMain.Width - 27

        ' The white cover sits 3 px inside the chart on every side, hiding it until cmdPaint_Click
        ' draws data and sets it invisible.
        PictureBox1.BackColor = System.Drawing.Color.White
        PictureBox1.Visible = True
        PictureBox1.Height = AxChartSpace1.Height - 6
        PictureBox1.Width = AxChartSpace1.Width - 6
        PictureBox1.Top = AxChartSpace1.Top + 3
        PictureBox1.Left = AxChartSpace1.Left + 3

        ' Run last so the pen labels, already positioned, receive the tag names stored for the
        ' current serial number.
        SetHistPens()

    End Sub
    ''' <summary>
    ''' Loads the tag name of each pen from TrendHist for the serial number in cboSNum, then clears
    ''' the chart and shows the cover again, because any earlier drawing belongs to the previous pen
    ''' set.
    ''' </summary>
    Private Sub SetHistPens()
        Dim i As Integer
        Dim strSQL As String
        Dim cmdPens As OleDb.OleDbCommand
        Dim rdoPens As OleDb.OleDbDataReader

        i = 0

        strSQL = "Select * From TrendHist Where SNum=? Order By Pen"
        cmdPens = New OleDb.OleDbCommand(strSQL, g_cnControl)
        ' OleDb binds "?" placeholders by position, so the parameter name is only a label.
        cmdPens.Parameters.AddWithValue("@SNum", cboSNum.Text)
        rdoPens = cmdPens.ExecuteReader()
        ' m_arrHistPen is filled once, on the first call, with references to the eight labels.
        ' Index 0 is unused, so pen n is m_arrHistPen(n).
        If m_arrHistPen(1) Is Nothing = True Then
            m_arrHistPen(1) = lblPen1
            m_arrHistPen(2) = lblPen2
            m_arrHistPen(3) = lblPen3
            m_arrHistPen(4) = lblPen4
            m_arrHistPen(5) = lblPen5
            m_arrHistPen(6) = lblPen6
            m_arrHistPen(7) = lblPen7
            m_arrHistPen(8) = lblPen8
        End If

        ' Rows arrive ordered by Pen and are handed out in turn. For example, three rows fill
        ' lblPen1 to lblPen3 with their sData values.
        Do While rdoPens.Read
            i = i + 1
            m_arrHistPen(i).Text = rdoPens.Item("sData").ToString
        Loop
        rdoPens.Close()
        ' Clears the chart and shows the cover so the display does not keep a trend drawn for
        ' other pens.
        AxChartSpace1.Clear()
        PictureBox1.Visible = True

    End Sub
	''' <summary>
	''' Each of the eight handlers differs only in which label's tag name it passes to TagInfo.
	''' </summary>
	Private Sub cmdTagInfo01_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo01.Click
        TagInfo(lblPen1.Text)
	End Sub
    Private Sub cmdTagInfo02_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo02.Click
        TagInfo(lblPen2.Text)
    End Sub
    Private Sub cmdTagInfo03_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo03.Click
        TagInfo(lblPen3.Text)
    End Sub
    Private Sub cmdTagInfo04_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo04.Click
        TagInfo(lblPen4.Text)
    End Sub
    Private Sub cmdTagInfo05_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo05.Click
        TagInfo(lblPen5.Text)
    End Sub
    Private Sub cmdTagInfo06_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo06.Click
        TagInfo(lblPen6.Text)
    End Sub
    Private Sub cmdTagInfo07_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo07.Click
        TagInfo(lblPen7.Text)
    End Sub
    Private Sub cmdTagInfo08_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTagInfo08.Click
        TagInfo(lblPen8.Text)
    End Sub
	
    ''' <summary>
    ''' Validates the range, chooses the window length and the enabled length options, loads every
    ''' pen's data into the shared arrays, resets the scroll range, and paints the first window.
    ''' </summary>
    Private Sub cmdPaint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPaint.Click
        Dim i As Integer
        Dim intTemp As Integer
        Dim cmdQuery As OleDb.OleDbCommand
        Dim rdoCount As OleDb.OleDbDataReader, arrPenReaders() As OleDb.OleDbDataReader
        Dim strCondition, strPen, strType, strSQL, strTemp As String
        Dim iPen As Integer

        ' Stops with an error naming the database file when the controller flag is not set. In
        ' that case no query is run.
        If g_flgARControllerFound = False Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "DRADETO")
            Exit Sub
        End If

        i = 0

        ' The inner Top 3001 caps the count at 3001. The database never counts more rows than it
        ' takes to tell that the 3000 limit is exceeded.
        strSQL = "Select Count(*) As " & "RowCount" & " From " _
                & "(Select Top 3001 Date From Main A Where Date + Time Between ?+? And ?+? And A.SNum=? "

        ' The same extra condition is appended to every per-pen query below, so the row count and
        ' the pen data are filtered alike.
        strCondition = GetSqlCondition("HistTrend")
        strSQL = strSQL & strCondition & ")"

        cmdQuery = New OleDb.OleDbCommand(strSQL, g_cnControl)
        ' The five values must stay in this order: from date, from time, to date, to time, serial
        ' number. This matches the placeholders in the SQL text.
        cmdQuery.Parameters.AddWithValue("@DateFrom", cboYearFrom.Text & "-" & cboMonthFrom.Text & "-" & cboDayFrom.Text)
        cmdQuery.Parameters.AddWithValue("@TimeFrom", cboHourFrom.Text & ":" & cboMinFrom.Text & ":00")
        cmdQuery.Parameters.AddWithValue("@DateTo", cboYearTo.Text & "-" & cboMonthTo.Text & "-" & cboDayTo.Text)
        ' The end time uses seconds 59, so the whole final minute is included. For example, 10:15
        ' becomes 10:15:59.
        cmdQuery.Parameters.AddWithValue("@TimeTo", cboHourTo.Text & ":" & cboMinTo.Text & ":59")
        cmdQuery.Parameters.AddWithValue("@SNum", cboSNum.Text)
        rdoCount = cmdQuery.ExecuteReader()
        rdoCount.Read()
        m_iQueryCount = rdoCount.Item("RowCount")
        rdoCount.Close()

        ' A count of 3001 means the inner Top limit was reached. The user is told to narrow the
        ' range, and no data is loaded.
        If m_iQueryCount > 3000 Then
            MsgBox(LoadLangString("9039") & Space(6) & vbNewLine & LoadLangString("9040"), MsgBoxStyle.Exclamation, "DRADETO")  'Too Many Data or Too Big Time Range
            Me.Cursor = System.Windows.Forms.Cursors.Default
        ElseIf m_iQueryCount = 0 Then
            AxChartSpace1.Clear()
            Length30Option.Enabled = False
            Length60Option.Enabled = False
            Length90Option.Enabled = False
            Length120Option.Enabled = False
            ' A Maximum of 0 marks "nothing loaded". hscDisplay_ValueChanged, optLine_Click and
            ' optColumn_Click test it and do nothing.
            hscDisplay.Maximum = 0
            hscDisplay.Value = 0
            PictureBox1.Visible = True
            GroupBox17.Text = " " & LoadLangString("0253") & " " 'Size Restriction
            lblDisplay.Text = LoadLangString("0255") ' Display

            strTemp = LoadLangString("0311") & Space(6) 'Data Missing
            MsgBox(strTemp, MsgBoxStyle.OkOnly, "DRADETO")
        Else

            ' The window is 30 points, or the whole count if it is smaller. A length option is
            ' enabled only when the count exceeds the option below it. For example, 75 rows give a
            ' length of 30 with the 30 and 60 options enabled, and 25 rows give a length of 25
            ' with all options disabled.
            If m_iQueryCount <= 30 Then

                m_iHistTrendLength = m_iQueryCount
                Length30Option.Enabled = False
                Length60Option.Enabled = False
                Length90Option.Enabled = False
                Length120Option.Enabled = False

            ElseIf m_iQueryCount <= 60 Then
                m_iHistTrendLength = 30
                Length30Option.Checked = True
                Length30Option.Enabled = True
                Length60Option.Enabled = False
                Length90Option.Enabled = False
                Length120Option.Enabled = False

            ElseIf m_iQueryCount <= 90 Then
                m_iHistTrendLength = 30
                Length30Option.Checked = True
                Length30Option.Enabled = True
                Length60Option.Enabled = True
                Length90Option.Enabled = False
                Length120Option.Enabled = False

            ElseIf m_iQueryCount <= 120 Then
                m_iHistTrendLength = 30
                Length30Option.Checked = True
                Length30Option.Enabled = True
                Length60Option.Enabled = True
                Length90Option.Enabled = True
                Length120Option.Enabled = False

            Else
                m_iHistTrendLength = 30
                Length30Option.Checked = True
                Length30Option.Enabled = True
                Length60Option.Enabled = True
                Length90Option.Enabled = True
                Length120Option.Enabled = True

            End If

            PictureBox1.Visible = False

            strType = ""

            ' Readers are indexed by pen number 1 to 8, so slot 0 is unused.
            ReDim arrPenReaders(8)
            For iPen = 1 To 8

                ' Pens labelled "None" are skipped here and again in PaintHistTrend, so both loops
                ' agree on which pens have data.
                strPen = m_arrHistPen(iPen).Text

                If strPen <> "None" Then
                    ' The tag is split into a two-letter prefix and a numeric suffix. strPen is
                    ' rebuilt without leading zeros to form the column name; for example, "AI03"
                    ' gives prefix "AI", number 3 and column "AI3".
                    strTemp = Strings.Left(strPen, 2)

                    intTemp = Strings.Right(strPen, Len(strPen) - 2)
                    If Len(intTemp) = 0 Then
                        GoTo NextForPenCursor
                    ElseIf IsNumeric(intTemp) = False Then
                        GoTo NextForPenCursor
                    Else
                        strPen = strTemp & Val(intTemp)
                    End If

                    ' The prefix selects the table that holds the column. Any other prefix skips
                    ' the pen.
                    Select Case strTemp
                        Case "AI" 'Analog Input
                            strType = "AnalogInput"
                        Case "AQ" 'Analog Output
                            strType = "AnalogOutput"
                        Case "AM" 'Analog Flag
                            strType = "AnalogFlag"
                            ' Analog flags are spread over eight tables of 64 numbers each. For
                            ' example, AM100 falls in 64 to 127 and is read from AnalogFlag_2.
                            Select Case intTemp
                                Case 0 To 63
                                    strType = strType & "_1"
                                Case 64 To 127
                                    strType = strType & "_2"
                                Case 128 To 191
                                    strType = strType & "_3"
                                Case 192 To 255
                                    strType = strType & "_4"
                                Case 256 To 319
                                    strType = strType & "_5"
                                Case 320 To 383
                                    strType = strType & "_6"
                                Case 384 To 447
                                    strType = strType & "_7"
                                Case 448 To 511
                                    strType = strType & "_8"
                            End Select
                        Case Else
                            GoTo NextForPenCursor
                    End Select

                    ' The column and table names are joined into the SQL as text because OleDb
                    ' placeholders can only carry values. Rows are matched to Main on date, time
                    ' and serial number, and ordered by time.
                    strSQL = "Select A.Date,B.Time," & strPen & " From Main A, " & strType _
                            & " B Where A.Date + A.Time Between ?+? And ?+? And A.Date=B.Date And A.Time=B.Time And A.SNum=B.Snum "
                    strSQL = strSQL & strCondition
                    strSQL = strSQL & " Order By A.Date, A.Time"

                    cmdQuery = New OleDb.OleDbCommand(strSQL, g_cnControl)
                    ' This query has only four placeholders, the time range, so no serial-number
                    ' value is added.
                    cmdQuery.Parameters.AddWithValue("@DateFrom", cboYearFrom.Text & "-" & cboMonthFrom.Text & "-" & cboDayFrom.Text)
                    cmdQuery.Parameters.AddWithValue("@TimeFrom", cboHourFrom.Text & ":" & cboMinFrom.Text & ":00")
                    cmdQuery.Parameters.AddWithValue("@DateTo", cboYearTo.Text & "-" & cboMonthTo.Text & "-" & cboDayTo.Text)
                    cmdQuery.Parameters.AddWithValue("@TimeTo", cboHourTo.Text & ":" & cboMinTo.Text & ":59")
                    arrPenReaders(iPen) = cmdQuery.ExecuteReader()

                    ' Each pen's arrays are rebuilt on every click and sized to the row count
                    ' found earlier. Element i holds the i-th row in date and time order.
                    ReDim m_arrHistoricalX(iPen)(m_iQueryCount - 1)
                    ReDim m_arrHistoricalValue(iPen)(m_iQueryCount - 1)
                    i = 0
                    If arrPenReaders(iPen).HasRows = True Then
                        Do While arrPenReaders(iPen).Read
                            ' The category label is the date and the time on two lines.
                            m_arrHistoricalX(iPen)(i) = arrPenReaders(iPen).Item("Date") & vbNewLine & arrPenReaders(iPen).Item("Time")
                            ' The stored text is read as hexadecimal through the &H prefix. For
                            ' example, "1F" becomes 31.
                            If IsNumeric(Val("&H" & arrPenReaders(iPen).Item(strPen).ToString)) = True Then
                                m_arrHistoricalValue(iPen)(i) = Val("&H" & arrPenReaders(iPen).Item(strPen).ToString)
                            Else
                                m_arrHistoricalValue(iPen)(i) = 0
                            End If
                            i = i + 1
                        Loop
                    End If
                    ' Each reader is closed before the next pen's command runs on the same
                    ' connection.
                    arrPenReaders(iPen).Close()

                End If
NextForPenCursor:
            Next iPen

            m_flgExitDisplayValueChanged = True
            ' The +9 offsets a LargeChange of 10 on a scroll bar, whose highest reachable value is
            ' Maximum minus LargeChange plus 1. For example, 75 rows and a length of 30 give
            ' Maximum 54. The last reachable offset is then 45, showing points 46 to 75.
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If

            ' ValueChanged is suppressed while the range is reset, so the chart is painted
            ' explicitly after the offset is reset.
            hscDisplay.Value = 0
            m_flgExitDisplayValueChanged = False
            PaintHistTrend()
            lblDisplay.Text = LoadLangString("0255") & " 1 ~ " & m_iHistTrendLength ' Display 
            ' The group caption now includes the loaded row count.
            GroupBox17.Text = " " & LoadLangString("0253") & " (" & m_iQueryCount & " " & LoadLangString("1104") & ") " 'Size Restriction

            MsgBox(LoadLangString("0257") & Space(6), MsgBoxStyle.OkOnly, "DRADETO")
        End If
    End Sub
    ''' <summary>
    ''' Redraws the window at the new offset unless no data is loaded or cmdPaint_Click is resetting
    ''' the range.
    ''' </summary>
    Private Sub hscDisplay_ValueChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles hscDisplay.ValueChanged
        If hscDisplay.Maximum = 0 OrElse m_flgExitDisplayValueChanged = True Then Exit Sub
        PaintHistTrend()
    End Sub
    ''' <summary>
    ''' Switching chart type repaints from the loaded arrays. Nothing is drawn when no data is
    ''' loaded.
    ''' </summary>
    Private Sub optLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLine.Click
        If hscDisplay.Maximum = 0 Then
            Exit Sub
        Else
            PaintHistTrend()
        End If
    End Sub
    Private Sub optColumn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optColumn.Click
        If hscDisplay.Maximum = 0 Then
            Exit Sub
        Else
            PaintHistTrend()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the chart from scratch. For each pen not labelled "None", it copies
    ''' m_iHistTrendLength points starting at the scroll offset into a window array and adds them as
    ''' one series. The pen arrays must have been loaded by cmdPaint_Click with at least offset plus
    ''' length elements.
    ''' </summary>
    Private Sub PaintHistTrend()
        Dim arrWindowX()() As Object, arrWindowValue()() As Object
        Dim c1 As Microsoft.Office.Interop.Owc11.ChChart
        Dim iSeries As Integer
        Dim z As Integer
        Dim c1_Series As Microsoft.Office.Interop.Owc11.ChSeries
        Dim iPen As Integer
        Dim arrColor() As String
        Dim intStart, intEnd As Integer

        ' The chart space is cleared and a fresh chart is added on every paint, so series never
        ' accumulate between redraws.
        AxChartSpace1.Clear()
        c1 = AxChartSpace1.Charts.Add(0)

        ' The chart type follows whichever option button is checked.
        If optLine.Checked = True Then
            c1.Type = Microsoft.Office.Interop.Owc11.ChartChartTypeEnum.chChartTypeLine
        ElseIf optColumn.Checked = True Then
            c1.Type = Microsoft.Office.Interop.Owc11.ChartChartTypeEnum.chChartTypeColumnClustered
        End If

        ' The window arrays are indexed by pen number 1 to 8, like the historical arrays.
        ReDim arrWindowX(8)
        ReDim arrWindowValue(8)
        iSeries = -1

        ' Colors are fixed by pen position, so pen n is always drawn in arrColor(n - 1), even when
        ' earlier pens are "None".
        arrColor = New String(7) {"Blue", "DarkRed", "Red", "DarkOliveGreen", "BlueViolet", "Orange", "Magenta", "SteelBlue"}
        For iPen = 1 To 8
            ReDim arrWindowX(iPen)(m_iHistTrendLength - 1)
            ReDim arrWindowValue(iPen)(m_iHistTrendLength - 1)
            If m_arrHistPen(iPen).Text <> "None" Then
                ' iSeries counts only the pens that are drawn, so series indexes stay contiguous
                ' from 0 even when pens in between are "None".
                iSeries = iSeries + 1
                intStart = 0
                intEnd = m_iHistTrendLength - 1
                ' Window element z comes from data index z plus the offset. For example, offset 45
                ' and length 30 copy indices 45 to 74.
                For z = intStart To intEnd
                    arrWindowX(iPen)(z) = m_arrHistoricalX(iPen)(z + hscDisplay.Value)
                    arrWindowValue(iPen)(z) = m_arrHistoricalValue(iPen)(z + hscDisplay.Value)
                Next
                c1_Series = c1.SeriesCollection.Add(iSeries)
                ' Both line and interior colors are set, so the pen keeps its color whether the
                ' chart is drawn as a line or as columns.
                c1.SeriesCollection(iSeries).Line.Color = arrColor(iPen - 1)
                c1.SeriesCollection(iSeries).Interior.Color = arrColor(iPen - 1)
                ' The legend names the series by pen number, not by tag name.
                c1_Series.SetData(Microsoft.Office.Interop.Owc11.ChartDimensionsEnum.chDimSeriesNames, -1, "Pen" & iPen)  'Set Legend Text
                c1_Series.SetData(Microsoft.Office.Interop.Owc11.ChartDimensionsEnum.chDimCategories, -1, arrWindowX(iPen))
                c1_Series.SetData(Microsoft.Office.Interop.Owc11.ChartDimensionsEnum.chDimValues, -1, arrWindowValue(iPen))
            End If
        Next iPen
        ' The caption shows the visible range one-based. For example, offset 45 and length 30 give
        ' "46 ~ 75".
        lblDisplay.Text = LoadLangString("0255") & " " & hscDisplay.Value + 1 & " ~ " & hscDisplay.Value + m_iHistTrendLength 'Display

    End Sub

    ''' <summary>
    ''' Marking the Delete key as handled on the date and time combos keeps their text from being
    ''' erased from the keyboard.
    ''' </summary>
    Private Sub cboYearFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboYearFrom.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
    ''' <summary>
    ''' Replacing every typed character with Chr(0) discards it, so these combos change only through
    ''' their drop-down list. The handlers below repeat this pair for the other date and time
    ''' combos.
    ''' </summary>
    Private Sub cboYearFrom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboYearFrom.KeyPress
        eventArgs.KeyChar = Chr(0)
	End Sub
    Private Sub cboMonthFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboMonthFrom.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboMonthFrom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthFrom.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboDayFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboDayFrom.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboDayFrom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboDayFrom.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboYearTo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboYearTo.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboYearTo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboYearTo.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboMonthTo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboMonthTo.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboMonthTo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthTo.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboDayTo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboDayTo.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboDayTo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboDayTo.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboHourFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboHourFrom.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboHourFrom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboHourFrom.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboMinFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboMinFrom.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboMinFrom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboMinFrom.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboHourTo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboHourTo.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
    End Sub
    Private Sub cboHourTo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboHourTo.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
End Class
