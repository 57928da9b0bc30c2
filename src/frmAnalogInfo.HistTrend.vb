' Sets out the controls on the database and historical-trend tabs, then charts up to ten analog
' channels (AQ0, AQ1, AI0 to AI7) read from the Main table over OLE DB. cmdPaint_Click counts the
' matching rows first and rejects an empty result or one above 3000. Otherwise it picks a window
' length and loads every row into per-channel arrays indexed 1 to 10. PaintHistTrend redraws the
' chart from a slice of those arrays that starts at hscDisplay.Value, with one series per ticked
' checkbox in m_arrHistPen. SetHistPens must fill m_arrHistPen before any paint, and the repaint
' handlers rely on hscDisplay.Maximum being 0 until data has been loaded.
Option Strict Off
Option Explicit On

Imports AxOWC11
Imports Microsoft.Office.Interop.Owc11
Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

#Region "Layout"
    ''' <summary>
    ''' Places every control on the database tab with fixed pixel bounds and fonts, then sizes the
    ''' result grid relative to SSTabController.
    ''' </summary>
    Private Sub SetDBLayout()
        ' Layout of Database Tab
        cmdDBStop.SetBounds(10, 18, 33, 33)
        cmdDBWrite.SetBounds(43, 18, 33, 33)
        grpInterval.SetBounds(79, 8, 95, 46)
        grpInterval.Font = g_fFontA8

        txtInterval.SetBounds(6, 18, 30, 21)
        txtInterval.Font = g_fFontA9
        cboInterval.SetBounds(38, 17, 50, 23)
        cboInterval.Font = g_fFontA9

        cmdQuery.SetBounds(10, 65, 33, 33)
        cmdDelete.SetBounds(43, 65, 33, 33)
        cmdExcel.SetBounds(76, 65, 33, 33)
        cmdOpenDB.SetBounds(109, 65, 33, 33)
        SetPos(lblRecords, 150, 74, 8)

        GroupBox1.SetBounds(278, 8, 309, 46)
        GroupBox1.Font = g_fFontA8
        cboDBYearFrom.SetBounds(6, 17, 61, 23)
        cboDBYearFrom.Font = g_fFontA9
        cboDBMonthFrom.SetBounds(71, 17, 51, 23)
        cboDBMonthFrom.Font = g_fFontA9
        cboDBDayFrom.SetBounds(126, 17, 51, 23)
        cboDBDayFrom.Font = g_fFontA9
        Label1.SetBounds(180, 21, 14, 15)
        Label1.Font = g_fFontA9
        cboDBHourFrom.SetBounds(197, 17, 51, 23)
        cboDBHourFrom.Font = g_fFontA9
        cboDBMinFrom.SetBounds(252, 17, 51, 23)
        cboDBMinFrom.Font = g_fFontA9

        GroupBox2.SetBounds(592, 8, 309, 46)
        GroupBox2.Font = g_fFontA8
        cboDBYearTo.SetBounds(6, 17, 61, 23)
        cboDBYearTo.Font = g_fFontA9
        cboDBMonthTo.SetBounds(71, 17, 51, 23)
        cboDBMonthTo.Font = g_fFontA9
        cboDBDayTo.SetBounds(126, 17, 51, 23)
        cboDBDayTo.Font = g_fFontA9
        Label2.SetBounds(180, 21, 14, 15)
        Label2.Font = g_fFontA9
        cboDBHourTo.SetBounds(197, 17, 51, 23)
        cboDBHourTo.Font = g_fFontA9
        cboDBMinTo.SetBounds(252, 17, 51, 23)
        cboDBMinTo.Font = g_fFontA9

        GroupBox3.SetBounds(907, 8, 77, 46)
        GroupBox3.Font = g_fFontA8
        cboDBCOM.SetBounds(6, 17, 65, 23)
        cboDBCOM.Font = g_fFontA9

        GroupBox6.SetBounds(278, 58, 230, 46)
        GroupBox6.Font = g_fFontA8
        cboDBSNum.SetBounds(6, 17, 218, 23)
        cboDBSNum.Font = g_fFontA9

        GroupBox9.SetBounds(513, 58, 77, 46)
        GroupBox9.Font = g_fFontA8
        cboDBFirmware.SetBounds(6, 17, 65, 23)
        cboDBFirmware.Font = g_fFontA9

        GroupBox4.SetBounds(595, 58, 72, 46)
        GroupBox4.Font = g_fFontC8
        cboDBID.SetBounds(6, 17, 60, 23)
        cboDBID.Font = g_fFontA9

        GroupBox15.SetBounds(672, 58, 72, 46)
        GroupBox15.Font = g_fFontA8
        cboDBModule.SetBounds(6, 17, 60, 23)
        cboDBModule.Font = g_fFontA9

        GroupBox5.SetBounds(749, 58, 116, 46)
        GroupBox5.Font = g_fFontA8
        cboDBStatus.SetBounds(6, 17, 104, 23)
        cboDBStatus.Font = g_fFontA9

        GroupBox8.SetBounds(870, 58, 114, 46)
        GroupBox8.Font = g_fFontA8
        cboDBSettings.SetBounds(6, 17, 102, 23)
        cboDBSettings.Font = g_fFontA9

        GroupBox7.SetBounds(989, 58, 73, 46)
        GroupBox7.Font = g_fFontA8
        cboDBProtocol.SetBounds(6, 17, 61, 23)
        cboDBProtocol.Font = g_fFontA9

        ' From here on, any runtime error is skipped and execution goes on with the next
        ' statement, so a grid with fewer columns than the indexes below will not stop the rest of
        ' the layout.
        On Error Resume Next
        With GridDatabase
            .Location = New Point(6, 111)
            ' The grid is sized from the tab control, so it must be laid out after SSTabController
            ' has its final size.
            .Height = SSTabController.Height - 103
            .Width = SSTabController.Width + 2

            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontA9

            'Column Width
            .Columns(0).Width = 80 'Date
            .Columns(1).Width = 65 'Time
            .Columns(2).Width = 40 'ID
            .Columns(3).Width = 175 'Controller Name
            .Columns(4).Width = 205 'Serial Number
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40 'Firmware
            .Columns(6).Width = 100 'Status
            .Columns(7).Width = 90 'Settings
            .Columns(8).Width = 85 'Protocol
            .Columns(9).Width = 60 'COM
            .Columns(10).Width = 85 'Monitored Temperature
            .Columns(10).HeaderText = "Temp (°C)"
            .Columns(11).Width = 175 'Monitored Hist Min Temperature
            .Columns(11).HeaderText = "Min Hist" & vbCrLf & "Temp (°C)"
            .Columns(12).Width = 175 'Monitored Hist Max Temperature
            .Columns(12).HeaderText = "Max Hist" & vbCrLf & "Temp (°C)"
            .Columns(13).Width = 175 'Temperature Correction
            .Columns(14).Width = 175 'Temperature Min Correction
            .Columns(15).Width = 175 'Temperature Max Correction
            .Columns(16).Width = 175 'Set Point 1
            .Columns(17).Width = 175 'Set Point 2
            .Columns(18).Width = 175 'Lower Set Point 1
            .Columns(19).Width = 175 'Upper Set Point 1
            .Columns(20).Width = 175 'Lower Set Point 2
            .Columns(21).Width = 175 'Upper Set Point 2
            .Columns(22).Width = 175 'Hysteresis Temperature Difference
            ' Column 22 is hidden for this module type only; every other column stays visible.
            If f_sModuleType = "1011" Then
                .Columns(22).Visible = False
            End If
        End With

        ' Clears any highlighted text that the combo boxes may show after being resized or
        ' refilled.
        cboInterval.SelectionLength = 0
        cboDBYearFrom.SelectionLength = 0
        cboDBMonthFrom.SelectionLength = 0
        cboDBDayFrom.SelectionLength = 0
        cboDBYearTo.SelectionLength = 0
        cboDBMonthTo.SelectionLength = 0
        cboDBDayTo.SelectionLength = 0
        cboDBHourFrom.SelectionLength = 0
        cboDBMinFrom.SelectionLength = 0
        cboDBHourTo.SelectionLength = 0
        cboDBMinTo.SelectionLength = 0
        cboDBCOM.SelectionLength = 0
        cboDBSNum.SelectionLength = 0
        cboDBFirmware.SelectionLength = 0
        cboDBID.SelectionLength = 0
        cboDBStatus.SelectionLength = 0
        cboDBSettings.SelectionLength = 0
        cboDBProtocol.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Places the trend-tab controls, loads the localized captions, and sizes the chart so it fills
    ''' the tab below the filter rows, leaving 231 px of height and 27 px of width for the rest of
    ''' the tab.
    ''' </summary>
    Private Sub SetHistTrendLayout()
        'Layout of Historical Trend Tab
        GroupBox21.SetBounds(9, 10, 309, 46)
        GroupBox21.Font = g_fFontA8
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

        GroupBox23.SetBounds(9, 62, 230, 46)
        GroupBox23.Font = g_fFontA8
        cboSNum.SetBounds(6, 17, 218, 23)
        cboSNum.Font = g_fFontA9
        cboSNum.SelectionLength = 0

        GroupBox14.SetBounds(243, 62, 77, 46)
        GroupBox14.Font = g_fFontA8
        cboFirmware.SetBounds(6, 17, 65, 23)
        cboFirmware.Font = g_fFontA9
        cboFirmware.SelectionLength = 0

        GroupBox18.SetBounds(324, 62, 72, 46)
        GroupBox18.Font = g_fFontC8
        cboID.SetBounds(6, 17, 60, 23)
        cboID.Font = g_fFontA9
        cboID.SelectionLength = 0

        GroupBox16.SetBounds(400, 62, 72, 46)
        GroupBox16.Font = g_fFontA8
        cboModule.SetBounds(6, 17, 60, 23)
        cboModule.Font = g_fFontA9
        cboModule.SelectionLength = 0

        GroupBox13.SetBounds(476, 62, 116, 46)
        GroupBox13.Font = g_fFontA8
        cboStatus.SetBounds(6, 17, 104, 23)
        cboStatus.Font = g_fFontA9
        cboStatus.SelectionLength = 0

        GroupBox12.SetBounds(596, 62, 114, 46)
        GroupBox12.Font = g_fFontA8
        cboSettings.SetBounds(6, 17, 102, 23)
        cboSettings.Font = g_fFontA9
        cboSettings.SelectionLength = 0

        GroupBox11.SetBounds(714, 62, 73, 46)
        GroupBox11.Font = g_fFontA8
        cboProtocol.SetBounds(6, 17, 61, 23)
        cboProtocol.Font = g_fFontA9
        cboProtocol.SelectionLength = 0


        ' The window-length options and the scrollbar share this group, and cmdPaint_Click
        ' rewrites its caption with the row count.
        GroupBox17.SetBounds(9, 114, 430, 71)
        GroupBox17.Font = g_fFontA8
        GroupBox17.Text = " " & LoadLangString("0253") & " " 'History of Trend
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
        lblDisplay.Location = New Point(194, 46)
        lblDisplay.Font = g_fFontA8
        lblDisplay.Text = LoadLangString("0255")

        ' The English caption puts a space between the two localized strings, and other languages
        ' join them directly.
        If frmMainMDI.f_sLanguage = "Eng" Then
            GroupBox22.Font = g_fFontC8
            GroupBox22.SetBounds(445, 114, 345, 71)
            GroupBox22.Text = " " & LoadLangString("0118") & " " & LoadLangString("0266") 'Select Sensors
        Else
            GroupBox22.Font = g_fFontA8
            GroupBox22.SetBounds(445, 114, 345, 71)
            GroupBox22.Text = " " & LoadLangString("0118") & LoadLangString("0266")
        End If

        ' The ten checkboxes form two rows of five, in the same order SetHistPens uses to map them
        ' to channels 1 to 10.
        chkAQ0.Location = New Point(31, 22)
        chkAQ0.Font = g_fFontC8
        chkAQ1.Location = New Point(91, 22)
        chkAQ1.Font = g_fFontC8
        chkAI0.Location = New Point(151, 22)
        chkAI0.Font = g_fFontC8
        chkAI1.Location = New Point(211, 22)
        chkAI1.Font = g_fFontC8
        chkAI2.Location = New Point(271, 22)
        chkAI2.Font = g_fFontC8
        chkAI3.Location = New Point(31, 43)
        chkAI3.Font = g_fFontC8
        chkAI4.Location = New Point(91, 43)
        chkAI4.Font = g_fFontC8
        chkAI5.Location = New Point(151, 43)
        chkAI5.Font = g_fFontC8
        chkAI6.Location = New Point(211, 43)
        chkAI6.Font = g_fFontC8
        chkAI7.Location = New Point(271, 43)
        chkAI7.Font = g_fFontC8

        GroupBox10.SetBounds(793, 10, 120, 98)
        GroupBox10.Font = g_fFontA8
        optLine.SetBounds(9, 30, 46, 19)
        optLine.Font = g_fFontA8
        optColumn.SetBounds(9, 58, 63, 19)
        optColumn.Font = g_fFontA8
        cmdPaint.SetBounds(78, 36, 33, 33)
        AxChartSpace1.Location = New Point(9, 196)
        AxChartSpace1.Height = SSTabMain.Height - 231
        AxChartSpace1.Width = SSTabMain.Width - 27

        ' PictureBox1 sits 3 px inside the chart on every side as a blank white cover;
        ' cmdPaint_Click hides it once data is loaded and shows it again when a query returns
        ' nothing.
        PictureBox1.BackColor = Color.White
        PictureBox1.Visible = True
        PictureBox1.Height = AxChartSpace1.Height - 6
        PictureBox1.Width = AxChartSpace1.Width - 6
        PictureBox1.Top = AxChartSpace1.Top + 3
        PictureBox1.Left = AxChartSpace1.Left + 3

    End Sub
#End Region

#Region "Set Historic Pens"
    ''' <summary>
    ''' Maps array slots 1 to 10 onto the checkboxes in the same order as the columns loaded into
    ''' m_arrHistoricalValue, so slot I's checkbox controls channel I.
    ''' </summary>
    Private Sub SetHistPens()
        'History of Trend
        If m_arrHistPen(1) Is Nothing Then
            m_arrHistPen(1) = chkAQ0
            m_arrHistPen(2) = chkAQ1
            m_arrHistPen(3) = chkAI0
            m_arrHistPen(4) = chkAI1
            m_arrHistPen(5) = chkAI2
            m_arrHistPen(6) = chkAI3
            m_arrHistPen(7) = chkAI4
            m_arrHistPen(8) = chkAI5
            m_arrHistPen(9) = chkAI6
            m_arrHistPen(10) = chkAI7
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Runs the trend query in two passes: a capped row count that decides whether to plot and how
    ''' long the window is, then the full data read into the shared arrays before the first paint.
    ''' </summary>
    Private Sub cmdPaint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPaint.Click
        Dim count As Integer = 0
        Dim cmdSQL As OleDb.OleDbCommand
        Dim readerSQL, readerSQL2 As OleDb.OleDbDataReader
        Dim sSQL, sCondition As String
        Dim I, iRow As Integer
        Dim sFrom, sTo As String

        ' The From time starts at second 00 and the To time ends at second 59, so both chosen
        ' minutes fall fully inside the range.
        sFrom = cboYearFrom.Text & "-" & cboMonthFrom.Text & "-" & cboDayFrom.Text & cboHourFrom.Text & ":" & cboMinFrom.Text & ":00"
        sTo = cboYearTo.Text & "-" & cboMonthTo.Text & "-" & cboDayTo.Text & cboHourTo.Text & ":" & cboMinTo.Text & ":59"

        ' The inner Top 3001 caps the count at 3001, which is just enough to detect the over-3000
        ' case without counting the whole range.
        sSQL = "Select Count(*) As RowCount From (Select Top 3001 Date From Main A Where Date + Time Between " & _
        "? And ? " & _
        "And A.SNum=? "
        ' The condition text from GetSqlCondition is appended before the closing parenthesis, so
        ' it filters the inner select.
        sCondition = GetSqlCondition("HistTrend")
        sSQL = sSQL & sCondition & ")"

        cmdSQL = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
        ' OLE DB placeholders are positional, so these values must be added in the same order as
        ' the ? marks appear in sSQL.
        cmdSQL.Parameters.AddWithValue("?", sFrom)
        cmdSQL.Parameters.AddWithValue("?", sTo)
        cmdSQL.Parameters.AddWithValue("?", cboSNum.Text)
        readerSQL = cmdSQL.ExecuteReader()
        readerSQL.Read()
        m_iQueryCount = readerSQL.Item("RowCount")
        readerSQL.Close()

        ' Too many rows: the chart and the arrays from any earlier query are left untouched.
        If m_iQueryCount > 3000 Then
            MsgBox(LoadLangString("9039") & Space(6) & vbNewLine & LoadLangString("9040"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        ElseIf m_iQueryCount = 0 Then
            AxChartSpace1.Clear()
            opt30.Enabled = False
            opt60.Enabled = False
            opt90.Enabled = False
            opt120.Enabled = False
            hscDisplay.Maximum = 0
            hscDisplay.Value = 0

            PictureBox1.Visible = True
            lblDisplay.Text = LoadLangString("0255")
            GroupBox17.Text = " " & LoadLangString("0253") & " "
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Else
            ' Chooses the window length and which window options are usable. For example, 75 rows
            ' gives a length of 30 with opt30 and opt60 enabled, while 20 rows gives a length of
            ' 20 with every option disabled, so all rows show at once.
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
            ' The data query reuses sFrom and sTo, and its Order By keeps the array index in time
            ' order, which is what the scrollbar position relies on.
            sSQL = "Select Date,Time,AQ0,AQ1,AI0,AI1,AI2,AI3,AI4,AI5,AI6,AI7 From Main " & _
            "Where Date + Time Between " & _
            "? And ? "
            sSQL = sSQL & GetSqlCondition("HistTrend")
            sSQL = sSQL & " Order By Date, Time"

            cmdSQL = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
            cmdSQL.Parameters.AddWithValue("?", sFrom)
            cmdSQL.Parameters.AddWithValue("?", sTo)
            readerSQL2 = cmdSQL.ExecuteReader()

            ' Each channel's arrays are resized to the count from the first query, and every index
            ' is filled in the same row order.
            For I = 1 To 10
                ReDim m_arrHistoricalX(I)(m_iQueryCount - 1)
                ReDim m_arrHistoricalValue(I)(m_iQueryCount - 1)
            Next I

            count = 0
            If readerSQL2.HasRows = True Then
                Do While (readerSQL2.Read())
                    For iRow = 1 To 10
                        ' The category label is date and time on two lines, and the same label is
                        ' stored for all ten channels so each series can take its own copy.
                        m_arrHistoricalX(iRow)(count) = readerSQL2.Item("Date") & vbCrLf & readerSQL2.Item("Time")
                    Next iRow
                    ' Val of a DBNull's empty string is 0, so a missing reading is plotted as
                    ' zero.
                    m_arrHistoricalValue(1)(count) = Val(readerSQL2.Item("AQ0").ToString)
                    m_arrHistoricalValue(2)(count) = Val(readerSQL2.Item("AQ1").ToString)
                    m_arrHistoricalValue(3)(count) = Val(readerSQL2.Item("AI0").ToString)
                    m_arrHistoricalValue(4)(count) = Val(readerSQL2.Item("AI1").ToString)
                    m_arrHistoricalValue(5)(count) = Val(readerSQL2.Item("AI2").ToString)
                    m_arrHistoricalValue(6)(count) = Val(readerSQL2.Item("AI3").ToString)
                    m_arrHistoricalValue(7)(count) = Val(readerSQL2.Item("AI4").ToString)
                    m_arrHistoricalValue(8)(count) = Val(readerSQL2.Item("AI5").ToString)
                    m_arrHistoricalValue(9)(count) = Val(readerSQL2.Item("AI6").ToString)
                    m_arrHistoricalValue(10)(count) = Val(readerSQL2.Item("AI7").ToString)

                    count = count + 1
                Loop
            End If
            readerSQL2.Close()

            ' Maximum is the row count plus 9 minus the window length. With a LargeChange of 10
            ' the user can scroll up to Maximum - 9, so for 100 rows and a window of 30, Maximum
            ' is 79 and the last window starts at index 70, covering rows 70 to 99.
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            ' Setting Value can raise ValueChanged and paint once, and the explicit PaintHistTrend
            ' call below paints again from the first window.
            hscDisplay.Value = 0

            PaintHistTrend()
            ' Shows the first window as 1-based positions, for example 1 ~ 30.
            lblDisplay.Text = LoadLangString("0255") & " 1 ~ " & CStr(m_iHistTrendLength)
            GroupBox17.Text = " " & LoadLangString("0253") & " (" & CStr(m_iQueryCount) & " " & LoadLangString("9042") & ") "

            MsgBox(LoadLangString("0257") & Space(6), MsgBoxStyle.OkOnly, "ATC")

        End If

    End Sub

    ''' <summary>
    ''' Repaints the window each time the scroll position moves, unless no data is loaded or
    ''' m_flgExitDisplayValueChanged is set.
    ''' </summary>
    Private Sub hscDisplay_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hscDisplay.ValueChanged
        If hscDisplay.Maximum = 0 Or m_flgExitDisplayValueChanged = True Then Exit Sub
        PaintHistTrend()
    End Sub

    ''' <summary>
    ''' Redraws in line form; the Maximum check stops a paint before any data has been loaded.
    ''' </summary>
    Private Sub optLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLine.Click
        If hscDisplay.Maximum = 0 Then Exit Sub
        PaintHistTrend()
    End Sub


    ''' <summary>
    ''' Redraws as clustered columns under the same no-data guard as optLine_Click.
    ''' </summary>
    Private Sub optColumn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optColumn.Click
        If hscDisplay.Maximum = 0 Then Exit Sub
        PaintHistTrend()
    End Sub

    ''' <summary>
    ''' Rebuilds the chart from scratch on every call. The starting row is hscDisplay.Value and the
    ''' window is m_iHistTrendLength rows, so a value of 40 with a length of 30 plots rows 40 to 69
    ''' and the label reads 41 ~ 70.
    ''' </summary>
    Private Sub PaintHistTrend()
        Dim chartX(10)(), chartY(10)() As Object
        Dim MyChart As ChChart
        Dim series As ChSeries

        AxChartSpace1.Clear()
        MyChart = AxChartSpace1.Charts.Add
        ' If neither option is checked, the chart keeps its default type.
        If optLine.Checked Then
            MyChart.Type = ChartChartTypeEnum.chChartTypeLine
        ElseIf optColumn.Checked Then
            MyChart.Type = ChartChartTypeEnum.chChartTypeColumnClustered
        End If

        ' Colours are fixed per channel through s(I - 1), so a channel keeps its colour whichever
        ' other boxes are ticked.
        Dim s() As String = {"Blue", "DarkRed", "Red", "DarkOliveGreen", "BlueViolet", "Orange", "Magenta", "SteelBlue", "Black", "DarkBlue"}
        Dim x As Integer = -1
        Dim I, K As Integer

        ' The chartX and chartY slices are resized for every channel, even unchecked ones, but
        ' only the checked channels are filled and turned into series.
        For I = 1 To 10
            ReDim chartX(I)(m_iHistTrendLength - 1)
            ReDim chartY(I)(m_iHistTrendLength - 1)
            If m_arrHistPen(I).Checked Then
                ' x numbers only the checked channels from 0, so series indexes stay contiguous
                ' when some boxes are unticked.
                x += 1
                For K = 0 To m_iHistTrendLength - 1
                    chartX(I)(K) = m_arrHistoricalX(I)(K + hscDisplay.Value)
                    chartY(I)(K) = m_arrHistoricalValue(I)(K + hscDisplay.Value)
                Next K

                'chart series
                series = MyChart.SeriesCollection.Add(x)
                MyChart.SeriesCollection(x).Line.Color = s(I - 1)
                MyChart.SeriesCollection(x).Interior.Color = s(I - 1)
                ' The series name is the checkbox name from its fourth character on, so chkAQ0
                ' becomes AQ0.
                series.SetData(ChartDimensionsEnum.chDimSeriesNames, -1, Mid(m_arrHistPen(I).Name, 4))
                series.SetData(ChartDimensionsEnum.chDimCategories, -1, chartX(I))
                series.SetData(ChartDimensionsEnum.chDimValues, -1, chartY(I))
            End If
        Next

        ' Shows the plotted range as 1-based row positions that match the scroll position.
        lblDisplay.Text = LoadLangString("0255") & " " & CStr(hscDisplay.Value + 1) & " ~ " & CStr(hscDisplay.Value + m_iHistTrendLength) 'Display

    End Sub

    ''' <summary>
    ''' Swallows the Delete key so the year selection cannot be erased from the keyboard.
    ''' </summary>
    Private Sub cboYearFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboYearFrom.KeyDown
        If eventArgs.KeyCode = Keys.Delete Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Replaces every typed character with Chr(0), so the year can only be changed by picking an
    ''' item from the list.
    ''' </summary>
    Private Sub cboYearFrom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboYearFrom.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Blocks the Delete key on the month box the same way as on the year box.
    ''' </summary>
    Private Sub cboMonthFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboMonthFrom.KeyDown
        If eventArgs.KeyCode = Keys.Delete Then eventArgs.Handled = True
    End Sub
End Class
