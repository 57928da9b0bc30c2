' Builds a historical trend chart for one device serial number from database rows in a chosen date
' and time range. SetHistTrendLayout places the controls and then calls SetHistPens, which loads
' up to eight pen names from TrendHist into the labels held in m_arrHistPen. cmdPaint_Click counts
' the matching Main rows, rejects zero or more than 3000 rows, picks a window length, and fills
' m_arrHistoricalX and m_arrHistoricalValue for each valid pen. PaintHistTrend draws a window of
' m_iHistTrendLength points from those cached arrays, starting at hscDisplay.Value, and the scroll
' bar and chart-type handlers redraw from the same cache. The KeyDown and KeyPress handlers on
' several date combo boxes intercept the Delete key and typed characters.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Owc11
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form
#Region "Historical Trend Graph Functions"
    ''' <summary>
    ''' Positions and styles every control on the historical trend tab, pulls captions from
    ''' LoadLangString, and ends by loading the pen labels, so it must run after cboSNum holds the
    ''' serial number to chart.
    ''' </summary>
    Private Sub SetHistTrendLayout()
        With GroupBox21
            .SetBounds(9, 10, 309, 46)
            .Font = g_fFontA8
            ' Captions are padded with a space on each side so the group box frame line does not
            ' touch the text.
            .Text = " " & LoadLangString("1102") & " "
        End With
        With cboYearFrom
            .SetBounds(6, 17, 61, 23)
            .Font = g_fFontA9
            ' Clearing SelectionLength removes the highlight that a combo box shows on its text
            ' after it is resized or refilled.
            .SelectionLength = 0
        End With
        With cboMonthFrom
            .SetBounds(71, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With cboDayFrom
            .SetBounds(126, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With Label10
            .SetBounds(180, 21, 14, 15)
            .Font = g_fFontA9
        End With
        With cboHourFrom
            .SetBounds(197, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With cboMinFrom
            .SetBounds(252, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox20
            .SetBounds(324, 10, 309, 46)
            .Font = g_fFontA8
            .Text = " " & LoadLangString("1103") & " "
        End With
        With cboYearTo
            .SetBounds(6, 17, 61, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With cboMonthTo
            .SetBounds(71, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With cboDayTo
            .SetBounds(126, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With Label9
            .SetBounds(180, 21, 14, 15)
            .Font = g_fFontA9
        End With
        With cboHourTo
            .SetBounds(197, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With cboMinTo
            .SetBounds(252, 17, 51, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox19
            .SetBounds(639, 10, 77, 46)
            .Font = g_fFontA8
        End With
        With cboCOM
            .SetBounds(6, 17, 65, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox14
            .SetBounds(9, 62, 77, 46)
            .Font = g_fFontA8
            .Text = " " & LoadLangString("0131") & " "
        End With
        With cboFirmware
            .SetBounds(6, 17, 65, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox23
            .SetBounds(91, 62, 230, 46)
            .Font = g_fFontA8
            .Text = " " & LoadLangString("0132") & " "
        End With
        With cboSNum
            .SetBounds(6, 17, 218, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox18
            .SetBounds(326, 62, 72, 46)
            .Font = g_fFontC8
        End With
        With cboID
            .SetBounds(6, 17, 60, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox13
            .SetBounds(403, 62, 114, 46)
            .Font = g_fFontA8
        End With
        With cboStatus
            .SetBounds(6, 17, 102, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox12
            .SetBounds(522, 62, 112, 46)
            .Font = g_fFontA8
        End With
        With cboSettings
            .SetBounds(6, 17, 100, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox11
            .SetBounds(639, 62, 112, 46)
            .Font = g_fFontA8
        End With
        With cboProtocol
            .SetBounds(6, 17, 100, 23)
            .Font = g_fFontA9
            .SelectionLength = 0
        End With
        With GroupBox17
            .SetBounds(9, 114, 430, 71)
            .Font = g_fFontA8
            .Text = " " & LoadLangString("0253") & " "
        End With
        With Label7
            .SetBounds(7, 21, 193, 15)
            .Font = g_fFontA8
            .Text = LoadLangString("0254")
        End With
        With opt30
            .SetBounds(208, 19, 37, 19)
            .Font = g_fFontA8
        End With
        With opt60
            .SetBounds(247, 19, 37, 19)
            .Font = g_fFontA8
        End With
        With opt90
            .SetBounds(286, 19, 37, 19)
            .Font = g_fFontA8
        End With
        With opt120
            .SetBounds(325, 19, 43, 19)
            .Font = g_fFontA8
        End With
        ' lblDisplay is placed inside this block even though it is not the With target; at x 194
        ' it sits just right of the scroll bar, which ends at 9 + 178 = 187.
        With hscDisplay
            .SetBounds(9, 44, 178, 18)
            lblDisplay.Location = New System.Drawing.Point(194, 46)
            lblDisplay.Font = g_fFontA8
            lblDisplay.Text = LoadLangString("0255")
        End With
        With GroupBox22
            .SetBounds(445, 114, 392, 71)
            .Font = g_fFontA8
            .Text = " " & LoadLangString("0256") & " "
        End With
        With cmdTagInfo01
            .SetBounds(10, 18, 20, 20)
            .Font = g_fFontA675
        End With
        With cmdTagInfo02
            .SetBounds(98, 18, 20, 20)
            .Font = g_fFontA675
        End With
        With cmdTagInfo03
            .SetBounds(186, 18, 20, 20)
            .Font = g_fFontA675
        End With
        With cmdTagInfo04
            .SetBounds(274, 18, 20, 20)
            .Font = g_fFontA675
        End With
        With cmdTagInfo05
            .SetBounds(10, 43, 20, 20)
            .Font = g_fFontA675
        End With
        With cmdTagInfo06
            .SetBounds(98, 43, 20, 20)
            .Font = g_fFontA675
        End With
        With cmdTagInfo07
            .SetBounds(186, 43, 20, 20)
            .Font = g_fFontA675
        End With
        With cmdTagInfo08
            .SetBounds(274, 43, 20, 20)
            .Font = g_fFontA675
        End With
        ' All eight info buttons share the same tooltip because each one only differs by which pen
        ' label it reads.
        ToolTip1.SetToolTip(cmdTagInfo01, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo02, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo03, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo04, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo05, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo06, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo07, LoadLangString("0234"))
        ToolTip1.SetToolTip(cmdTagInfo08, LoadLangString("0234"))
        With lblPen1
            .SetBounds(31, 21, 58, 15)
            .Font = g_fFontC9
        End With
        With lblPen2
            .SetBounds(119, 21, 58, 15)
            .Font = g_fFontC9
        End With
        With lblPen3
            .SetBounds(207, 21, 58, 15)
            .Font = g_fFontC9
        End With
        With lblPen4
            .SetBounds(295, 21, 58, 15)
            .Font = g_fFontC9
        End With
        With lblPen5
            .SetBounds(31, 46, 58, 15)
            .Font = g_fFontC9
        End With
        With lblPen6
            .SetBounds(119, 46, 58, 15)
            .Font = g_fFontC9
        End With
        With lblPen7
            .SetBounds(207, 46, 58, 15)
            .Font = g_fFontC9
        End With
        With lblPen8
            .SetBounds(295, 46, 58, 15)
            .Font = g_fFontC9
        End With
        With cmdSetPens
            .SetBounds(361, 30, 23, 23)
            ToolTip1.SetToolTip(cmdSetPens, LoadLangString("0265"))
        End With
        With GroupBox10
            .SetBounds(758, 10, 120, 98)
            .Font = g_fFontA8
            .Text = " " & LoadLangString("0250") & " "
        End With
        With optLine
            .SetBounds(9, 30, 46, 19)
            .Font = g_fFontA8
            .Text = LoadLangString("0251")
        End With
        With optColumn
            .SetBounds(9, 58, 63, 19)
            .Font = g_fFontA8
            .Text = LoadLangString("0252")
        End With
        With cmdPaint
            .SetBounds(78, 36, 33, 33)
            ToolTip1.SetToolTip(cmdPaint, LoadLangString("0259"))
        End With
        ' The chart size comes from SSTabMain at the moment this runs, leaving a 196 pixel band
        ' above it for the filter controls.
        With AxChartSpace1
            .Location = New System.Drawing.Point(9, 196)
            .Height = SSTabMain.Height - 231
            .Width = SSTabMain.Width - 27
        End With
        ' PictureBox1 is a white cover 3 pixels inside each chart edge; it stays visible while
        ' there is no trend to show and cmdPaint_Click hides it once data is loaded.
        With PictureBox1
            .BackColor = System.Drawing.Color.White
            .Visible = True
            .Height = AxChartSpace1.Height - 6
            .Width = AxChartSpace1.Width - 6
            .Top = AxChartSpace1.Top + 3
            .Left = AxChartSpace1.Left + 3
        End With
        Call SetHistPens()
    End Sub
    ''' <summary>
    ''' Fills the pen labels in Pen order with the sData column of TrendHist for the current serial
    ''' number; labels past the last returned row keep whatever text they had before.
    ''' </summary>
    Private Sub SetHistPens()
        Dim iCounter As Integer
        Dim cmdData As OleDbCommand
        Dim rdoData As OleDbDataReader
        Dim strSQL As String
        iCounter = 0
        strSQL = "Select * From TrendHist Where SNum=? Order By Pen"
        cmdData = New OleDbCommand(strSQL, g_cnControl)
        ' OleDb binds ? placeholders by position, so the parameter name is ignored and only the
        ' order of AddWithValue calls matters.
        cmdData.Parameters.AddWithValue("@SNum", cboSNum.Text)
        rdoData = cmdData.ExecuteReader()
        ' The label array is filled once on the first call so later code can reach pen n as
        ' m_arrHistPen(n), using indexes 1 to 8.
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
        While rdoData.Read()
            iCounter = iCounter + 1
            m_arrHistPen(iCounter).Text = rdoData("sData").ToString
        End While
        rdoData.Close()
        ' The pens may have changed, so any drawn trend is cleared and the blank cover is shown
        ' again.
        AxChartSpace1.Clear()
        PictureBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Each info button passes the text of its matching pen label to TagInfo.
    ''' </summary>
    Private Sub cmdTagInfo01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo01.Click
        Call TagInfo(lblPen1.Text)
    End Sub

    Private Sub cmdTagInfo02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo02.Click
        Call TagInfo(lblPen2.Text)
    End Sub

    Private Sub cmdTagInfo03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo03.Click
        Call TagInfo(lblPen3.Text)
    End Sub

    Private Sub cmdTagInfo04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo04.Click
        Call TagInfo(lblPen4.Text)
    End Sub

    Private Sub cmdTagInfo05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo05.Click
        Call TagInfo(lblPen5.Text)
    End Sub

    Private Sub cmdTagInfo06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo06.Click
        Call TagInfo(lblPen6.Text)
    End Sub

    Private Sub cmdTagInfo07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo07.Click
        Call TagInfo(lblPen7.Text)
    End Sub

    Private Sub cmdTagInfo08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo08.Click
        Call TagInfo(lblPen8.Text)
    End Sub
    ''' <summary>
    ''' Adds the four range values in the order the ?+? And ?+? placeholders expect: from date, from
    ''' time, to date, to time; callers that need more parameters must add them afterwards.
    ''' </summary>
    Private Sub AddHistRangeParameters(ByVal cmdData As OleDbCommand)
        cmdData.Parameters.AddWithValue("@DateFrom", cboYearFrom.Text & "-" & cboMonthFrom.Text & "-" & cboDayFrom.Text)
        ' The start time uses :00 seconds and the end time uses :59, so both end minutes are
        ' included; for example 08:15 to 09:30 becomes 08:15:00 to 09:30:59.
        cmdData.Parameters.AddWithValue("@TimeFrom", cboHourFrom.Text & ":" & cboMinFrom.Text & ":00")
        cmdData.Parameters.AddWithValue("@DateTo", cboYearTo.Text & "-" & cboMonthTo.Text & "-" & cboDayTo.Text)
        cmdData.Parameters.AddWithValue("@TimeTo", cboHourTo.Text & ":" & cboMinTo.Text & ":59")
    End Sub
    ''' <summary>
    ''' Loads the selected range and pens into the cached arrays, sets up the window options and
    ''' scroll bar, and draws the first window.
    ''' </summary>
    Private Sub cmdPaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaint.Click
        Dim intCounter As Integer
        Dim strSQL As String
        Dim strSQLCondition As String
        Dim cmdData As OleDbCommand
        Dim rdoData As OleDbDataReader
        Dim rdoAnalog() As OleDbDataReader
        Dim strPen As String
        Dim strInfo() As String
        Dim strTag As String
        Dim intAddress As String
        Dim strTagType As String
        Dim strTable As String
        Dim intBit As Integer
        Dim intWord As Integer
        Dim intPen As Integer
        ' Without a controller there is nothing to chart, so the user gets an error naming the
        ' database file and the method stops.
        If Not g_flgARControllerFound Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End If
        intCounter = 0
        ' The Top 3001 subquery keeps the count from going past 3001, which is enough to tell
        ' whether the 3000-row limit is exceeded; 5000 matching rows would count as 3001.
        strSQL = "Select Count(*) As RowCount From (Select Top 3001 Date From Main A Where Date + Time Between ?+? And ?+? And A.SNum=? "
        ' The same condition text is appended to the count query and later to every pen query, so
        ' all of them filter Main the same way.
        strSQLCondition = GetSqlCondition("HistTrend")
        strSQL = strSQL & strSQLCondition & ")"
        cmdData = New OleDbCommand(strSQL, g_cnControl)
        Call AddHistRangeParameters(cmdData)
        ' SNum goes after the range values because its ? comes after the four range placeholders.
        cmdData.Parameters.AddWithValue("@SNum", cboSNum.Text)
        rdoData = cmdData.ExecuteReader()
        rdoData.Read()
        m_iQueryCount = rdoData("RowCount")
        rdoData.Close()

        ' Too many rows: only a warning is shown and the cached arrays and chart are left as they
        ' were.
        If m_iQueryCount > 3000 Then
            MsgBox(LoadLangString("9039") & Space(6) & vbNewLine & LoadLangString("9040"), MsgBoxStyle.Exclamation, "ATC")
            Cursor = Cursors.Default
        ElseIf m_iQueryCount = 0 Then
            AxChartSpace1.Clear()
            opt30.Enabled = False
            opt60.Enabled = False
            opt90.Enabled = False
            opt120.Enabled = False
            hscDisplay.Maximum = 0
            hscDisplay.Value = 0
            PictureBox1.Visible = True
            GroupBox17.Text = " " & LoadLangString("0253") & " "
            lblDisplay.Text = LoadLangString("0255")
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.OkOnly, "ATC")
        Else
            ' Up to 30 rows are all shown at once; above that the window starts at 30 and only the
            ' radio options whose length fits the row count are enabled, so 75 rows enables opt30
            ' and opt60 only.
            If m_iQueryCount <= 30 Then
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
            PictureBox1.Visible = False
            strTable = ""
            ' Slots 1 to 8 hold one reader per pen, and slot 0 is unused.
            ReDim rdoAnalog(8)
            For intPen = 1 To 8
                ' Clearing both arrays first means a pen that is skipped below stays Nothing,
                ' which PaintHistTrend checks before drawing it.
                m_arrHistoricalX(intPen) = Nothing
                m_arrHistoricalValue(intPen) = Nothing
                strPen = m_arrHistPen(intPen).Text
                ' "None" marks an unused pen slot.
                If strPen <> "None" Then
                    ' RAM tags have a three-letter prefix and all others have two, so "RAM5"
                    ' splits into "RAM" and "5" while "AM130" splits into "AM" and "130".
                    If Mid(strPen, 1, 3) = "RAM" Then
                        strTag = Microsoft.VisualBasic.Left(strPen, 3)
                        intAddress = Microsoft.VisualBasic.Right(strPen, Len(strPen) - 3)
                    Else
                        strTag = Microsoft.VisualBasic.Left(strPen, 2)
                        intAddress = Microsoft.VisualBasic.Right(strPen, Len(strPen) - 2)
                    End If
                    ' A pen with no address or a non-numeric address is skipped and keeps its
                    ' arrays set to Nothing.
                    If Len(intAddress) = 0 Then
                        GoTo SkipComplete
                    ElseIf Not IsNumeric(intAddress) Then
                        GoTo SkipComplete
                    End If
                    ' Val drops leading zeros, so "AI007" becomes "AI7", and that text is used as
                    ' the column name in the pen query.
                    strPen = strTag & Val(intAddress)
                    strTagType = strTag
                    Select Case strTagType
                        Case "AI"
                            strTable = "AnalogInput"
                        Case "AQ"
                            strTable = "AnalogOutput"
                        ' AM addresses are spread over eight tables of 64 each; AM130 falls in 128
                        ' to 191 and reads from AnalogFlag_3, while an address above 511 adds no
                        ' suffix.
                        Case "AM"
                            strTable = "AnalogFlag"
                            intBit = intAddress
                            If intBit >= 0 And intBit <= 63 Then
                                strTable = strTable & "_1"
                            ElseIf intBit >= 64 And intBit <= 127 Then
                                strTable = strTable & "_2"
                            ElseIf intBit >= 128 And intBit <= 191 Then
                                strTable = strTable & "_3"
                            ElseIf intBit >= 192 And intBit <= 255 Then
                                strTable = strTable & "_4"
                            ElseIf intBit >= 256 And intBit <= 319 Then
                                strTable = strTable & "_5"
                            ElseIf intBit >= 320 And intBit <= 383 Then
                                strTable = strTable & "_6"
                            ElseIf intBit >= 384 And intBit <= 447 Then
                                strTable = strTable & "_7"
                            ElseIf intBit >= 448 And intBit <= 511 Then
                                strTable = strTable & "_8"
                            End If
                        ' RAM words 0 to 255 use AnalogFlag_9 to AnalogFlag_12, also 64 per table;
                        ' RAM70 reads from AnalogFlag_10.
                        Case "RAM"
                            strTable = "AnalogFlag"
                            intWord = intAddress
                            If intWord >= 0 And intWord <= 63 Then
                                strTable = strTable & "_9"
                            ElseIf intWord >= 64 And intWord <= 127 Then
                                strTable = strTable & "_10"
                            ElseIf intWord >= 128 And intWord <= 191 Then
                                strTable = strTable & "_11"
                            ElseIf intWord >= 192 And intWord <= 255 Then
                                strTable = strTable & "_12"
                            End If
                        ' Any other prefix has no table, so the pen is skipped.
                        Case Else
                            GoTo SkipComplete
                    End Select
                    ' The query selects the date, the time and the pen's column, joining Main to
                    ' the pen's table on date, time and serial number, and adds the shared
                    ' condition and a date and time order.
                    ReDim strInfo(4)
                    strInfo(0) = "Select A.Date,B.Time,"
                    strInfo(1) = strPen
                    strInfo(2) = " From Main A, "
                    strInfo(3) = strTable
                    strInfo(4) = " B Where A.Date + A.Time Between ?+? And ?+? And A.Date=B.Date And A.Time=B.Time And A.SNum=B.Snum "
                    strSQL = Join(strInfo, "")
                    strSQL = strSQL & strSQLCondition
                    strSQL = strSQL & " Order By A.Date, A.Time"
                    cmdData = New OleDbCommand(strSQL, g_cnControl)
                    Call AddHistRangeParameters(cmdData)
                    rdoAnalog(intPen) = cmdData.ExecuteReader()
                    '*** Populate the array with the values from the database
                    ReDim m_arrHistoricalX(intPen)(m_iQueryCount - 1)
                    ReDim m_arrHistoricalValue(intPen)(m_iQueryCount - 1)
                    intCounter = 0
                    If rdoAnalog(intPen).HasRows Then
                        While rdoAnalog(intPen).Read()
                            ' Date and time are joined by a line break so each chart category
                            ' label shows on two lines.
                            m_arrHistoricalX(intPen)(intCounter) = rdoAnalog(intPen).Item("Date") & vbNewLine & rdoAnalog(intPen).Item("Time")
                            'have to allow both hex and 32bit numbers
                            If IsNumeric(GetHexValue(rdoAnalog(intPen).Item(strPen).ToString)) Then
                                m_arrHistoricalValue(intPen)(intCounter) = GetHexValue(rdoAnalog(intPen).Item(strPen).ToString)
                            Else
                                m_arrHistoricalValue(intPen)(intCounter) = 0
                            End If
                            intCounter = intCounter + 1
                        End While
                    End If
                    ' Each pen's reader is closed before the next pen's query runs on the same
                    ' connection.
                    rdoAnalog(intPen).Close()
                End If
SkipComplete:
            Next intPen


            ' Set before the scroll bar changes so its ValueChanged handler does not draw while
            ' Maximum and Value are being reset.
            m_flgExitDisplayValueChanged = True
            ' If LargeChange is 10, the highest value the user can scroll to is Maximum - 10 + 1 =
            ' count - length; with 75 rows and a 30-point window, Maximum is 54 and the last
            ' window covers rows 45 to 74.
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            ' ValueChanged is suppressed while the range is reset, so the explicit PaintHistTrend
            ' call below draws the first window.
            hscDisplay.Value = 0
            m_flgExitDisplayValueChanged = False

            Call PaintHistTrend()
            ' The first window always starts at row 1 after a new load.
            lblDisplay.Text = LoadLangString("0255") & " " & 1 & " ~ " & m_iHistTrendLength
            ' The group caption shows the total number of loaded rows next to its title.
            GroupBox17.Text = " " & LoadLangString("0253") & " (" & m_iQueryCount & " " & LoadLangString("1104") & ") "
            MsgBox(LoadLangString("0257") & Space(6), MsgBoxStyle.OkOnly, "ATC")

        End If
    End Sub

    ''' <summary>
    ''' Redraws the window when the user scrolls, unless no data is loaded or cmdPaint_Click is
    ''' resetting the range.
    ''' </summary>
    Private Sub hscDisplay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hscDisplay.ValueChanged
        If hscDisplay.Maximum = 0 Or m_flgExitDisplayValueChanged Then
            Exit Sub
        End If
        Call PaintHistTrend()
    End Sub
    ''' <summary>
    ''' Switching chart type redraws the current window from the cached arrays; with no data loaded
    ''' there is nothing to redraw.
    ''' </summary>
    Private Sub optLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLine.Click
        If hscDisplay.Maximum = 0 Then Exit Sub
        Call PaintHistTrend()
    End Sub
    Private Sub optColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optColumn.Click
        If hscDisplay.Maximum = 0 Then Exit Sub
        Call PaintHistTrend()
    End Sub
    ''' <summary>
    ''' Rebuilds the chart from scratch on each call, adding one series for each pen that has loaded
    ''' data and using the window that starts at hscDisplay.Value.
    ''' </summary>
    Private Sub PaintHistTrend()
        Dim ch As ChChart
        Dim ser As ChSeries

        Dim iCounter As Integer
        Dim iCounter1 As Integer
        Dim strColor() As String
        Dim myValueX()() As Object     '9 pens
        Dim myValueY()() As Object     '9 pens
        Dim intDeviceCount As Integer

        AxChartSpace1.Clear()
        ch = CType(AxChartSpace1.Charts.Add(0), ChChart)
        ' If neither radio button is checked, the chart keeps the type the chart control assigns
        ' by default.
        If optLine.Checked Then
            ch.Type = ChartChartTypeEnum.chChartTypeLine
        ElseIf optColumn.Checked = True Then
            ch.Type = ChartChartTypeEnum.chChartTypeColumnClustered
        End If

        'emtpy array is slow and takes a lot of memory
        ReDim myValueX(8)
        ReDim myValueY(8)
        ' Starts at -1 so the first series added gets index 0 and series indexes stay contiguous
        ' even when earlier pens are skipped.
        intDeviceCount = -1
        ' The color is picked by pen slot (pen n uses strColor(n - 1)), not by series position, so
        ' a pen keeps its color whichever other pens are drawn.
        ReDim strColor(7)
        strColor(0) = "Blue"
        strColor(1) = "DarkRed"
        strColor(2) = "Red"
        strColor(3) = "DarkOliveGreen"
        strColor(4) = "BlueViolet"
        strColor(5) = "Orange"
        strColor(6) = "Magenta"
        strColor(7) = "SteelBlue"

        For iCounter = 1 To 8
            ReDim myValueX(iCounter)(m_iHistTrendLength - 1)
            ReDim myValueY(iCounter)(m_iHistTrendLength - 1)
            ' A pen is drawn only if its label is set and cmdPaint_Click loaded arrays for it.
            If m_arrHistPen(iCounter).Text <> "None" AndAlso m_arrHistoricalX(iCounter) IsNot Nothing Then
                intDeviceCount = intDeviceCount + 1
                ' The window is copied starting at the scroll position; with Value 12 and a length
                ' of 30 it takes rows 12 to 41.
                For iCounter1 = 0 To m_iHistTrendLength - 1
                    myValueX(iCounter)(iCounter1) = m_arrHistoricalX(iCounter)(iCounter1 + hscDisplay.Value)
                    myValueY(iCounter)(iCounter1) = m_arrHistoricalValue(iCounter)(iCounter1 + hscDisplay.Value)
                Next iCounter1
                ' The series is added at the next free index, and the same index is used to set
                ' its line and fill color.
                ser = ch.SeriesCollection.Add(intDeviceCount)
                ch.SeriesCollection(intDeviceCount).Line.Color = strColor(iCounter - 1)
                ch.SeriesCollection(intDeviceCount).Interior.Color = strColor(iCounter - 1)
                ' The series name uses the pen slot number, so Pen3 stays Pen3 even when Pen1 and
                ' Pen2 are not drawn.
                ser.SetData(ChartDimensionsEnum.chDimSeriesNames, -1, "Pen" & iCounter)
                ser.SetData(ChartDimensionsEnum.chDimCategories, -1, myValueX(iCounter))
                ser.SetData(ChartDimensionsEnum.chDimValues, -1, myValueY(iCounter))
            End If
        Next iCounter
        ' The label shows the window as 1-based row numbers; Value 12 with length 30 reads "13 ~
        ' 42".
        lblDisplay.Text = LoadLangString("0255") & " " & hscDisplay.Value + 1 & " ~ " & hscDisplay.Value + m_iHistTrendLength
    End Sub
    ''' <summary>
    ''' Marking Delete as handled keeps the key from clearing the selected year.
    ''' </summary>
    Private Sub cboYearFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYearFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The typed character is overwritten before the combo box processes it.
    ''' </summary>
    Private Sub cboYearFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboYearFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboMonthFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonthFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMonthFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDayFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDayFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDayFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDayFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboYearTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYearTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboYearTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboYearTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboMonthTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonthTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMonthTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthTo.KeyPress
        e.KeyChar = ""
    End Sub

#End Region

End Class
