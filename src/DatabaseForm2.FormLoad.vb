' Prepares the database form on load. It resets the category and tag editing state, reads the
' controller's serial number over Modbus, and uses that serial as the key for every table query
' that follows. The category grids are filled from CategoryPrimary and CategorySecondary. When the
' serial has no TagName rows, the TagName table is seeded with a default set of 1504 tags, and the
' tag arrays are then filled from it in two copies, f_ and m_. TrendHist and TrendRealTime each
' get eight default pens when empty, after which date filters, captions and display combos are set
' and the monitor timer starts. The serial must be read before any query, and m_flgLoaded is set
' only if the whole sequence finishes.
Option Strict Off
Option Explicit On

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Runs once when the form loads. Grid contents and the tag arrays all depend on the serial
    ''' read near the top, so query steps must stay below that read.
    ''' </summary>
    Private Sub frmDB5288_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim lStart As Integer
        Dim lIndex1, i As Integer
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim rsTemp As System.Data.OleDb.OleDbDataReader
        Dim lTemp1 As Integer
        Dim sCommand As String
        Dim rows As Integer
        Dim sModbusResponse As String = ""
        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sTemp3 As String, sTemp4 As String, sTemp5 As String, sTemp6 As String

        Dim sMonth As String
        Dim sDay As String
        Dim iYear As Integer

        ' The main category grid starts at row 0 with no pending action, and its label shows the
        ' status prefix followed by None.
        m_iMainCurrentRow = 0 '0 based
        m_sMainAction = ""
        m_sMainStatus = "Status : "
        Me.lblMainStatus.Text = m_sMainStatus & "None"

        '0 based
        m_iSubCurrentRow = 0
        ' The sub category grid gets the same reset before it is refilled below for the
        ' controller's serial.
        m_sSubAction = ""
        m_sSubStatus = "Status : "
        Me.lblSubStatus.Text = m_sSubStatus & "None"

        ' Tag editing state is reset, but the tag status label is built from language strings
        ' rather than from m_sTagStatus.
        m_iCurrentRow = 0
        m_sAction = ""
        m_sTagStatus = "Status : "
        Me.lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")


        g_flgExitRowEnter = True
        System.Threading.Thread.Sleep(1)

        ' Calls the RTU or ASCII reader with f_iStation, 214 and 6. A protocol value other than
        ' these two leaves sModbusResponse empty, so the serial below is empty too.
        If f_sProtocol = "RTU" Then
            sModbusResponse = Modbus03H_RTU(f_iStation, 214, 6, False)
        ElseIf f_sProtocol = "ASCII" Then
            sModbusResponse = Modbus03H_ASCII(f_iStation, 214, 6, False)
        End If

        ' The response is cut into six 4-character pieces and joined back, so m_sSNum is simply
        ' its first 24 characters. Mid returns a shorter or empty piece without error on a short
        ' response: a 10-character response gives pieces of 4, 4 and 2 characters, then three
        ' empty ones.
        sTemp1 = Mid(sModbusResponse, 1, 4)
        sTemp2 = Mid(sModbusResponse, 5, 4)
        sTemp3 = Mid(sModbusResponse, 9, 4)
        sTemp4 = Mid(sModbusResponse, 13, 4)
        sTemp5 = Mid(sModbusResponse, 17, 4)
        sTemp6 = Mid(sModbusResponse, 21, 4)
        m_sSNum = sTemp1 & sTemp2 & sTemp3 & sTemp4 & sTemp5 & sTemp6
        Me.cboDBSNum.Text = m_sSNum

        ' Called before the grids and tag arrays below are filled.
        Call InitialMainStruct()
        Call InitialSubStruct()
        Call InitialDBMainStruct()
        Call InitialDBSubStruct()

        ' Tab sizes follow the client area. With an 800 by 600 client area, the main tab becomes
        ' 785 by 565 and the controller tab inside it 760 by 522.
        Me.SSTabMain.Height = Me.ClientSize.Height - 35
        Me.SSTabMain.Width = Me.ClientSize.Width - 15
        Me.SSTabMain.Font = g_fFontA9

        Me.SSTabController.Height = Me.SSTabMain.Height - 43
        Me.SSTabController.Width = Me.SSTabMain.Width - 25

        ' Key and focus controls for the main and sub category editors; the tag editor uses the
        ' Tags control for both roles.
        m_objMainKey = Me.MainID
        m_objMainUpdateFocus = Me.MDesc

        m_objSubKey = Me.SubID
        m_objSubUpdateFocus = Me.SDesc

        m_sTableName = "TagName"

        m_objKey = Me.Tags
        m_objUpdateFocus = Me.Tags

        ' Today's date is kept as strings. Option Strict Off lets the integer month and day
        ' convert, and a single digit is padded, so month 7 becomes 07.
        m_sYear = Now.Year
        m_sMonth = Now.Month

        m_sMonth = IIf(Len(m_sMonth) = 2, m_sMonth, "0" & m_sMonth)

        m_sDay = Now.Day
        m_sDay = IIf(Len(m_sDay) = 2, m_sDay, "0" & m_sDay)

        m_sMainTableName = "CategoryPrimary"

        ' Single quotes in the serial are doubled so the value stays inside its SQL literal, e.g.
        ' AB'C becomes AB''C. The query is joined as select, then And part, then order, with
        ' m_sMainAnd empty at load.
        m_sMainSelectFrom = "Select * From " & m_sMainTableName & " Where sNum='" & m_sSNum.Replace("'", "''") & "' "
        m_sMainAnd = ""
        m_sMainOrderBy = "Order By MDesc"


        Call gs_FillDataTable(m_dtMainTable, Me.GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)

        Call gs_DisplayRecord(Me.grpMainClass, Me.lblMainRecord, m_dtMainTable, Me.GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)


        m_sSubTableName = "CategorySecondary"

        ' The sub query is kept in pieces: the select, the serial filter, an And clause tied to
        ' the MainID control, and the ordering. GetSubQuery is called with an empty string here.
        m_sSubSelectFrom = "Select SubID, SDesc From " & m_sSubTableName
        m_sSubWhere = " Where sNum='" & m_sSNum.Replace("'", "''") & "' "
        m_sSubAndHead1 = "And MainID="
        m_objSubAnd1 = Me.MainID

        m_sSubOrderBy = "Order By SDesc"

        Call gs_FillDataTable(m_dtSubTable, Me.GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
        Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, m_dtSubTable, Me.GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

        Call gs_SetControlsEnabled(Me.grpMainClass, Me.btnCommit1, Me.btnRollBack1, True)
        Call gs_SetControlsEnabled(Me.grpSubClass, Me.btnCommit2, Me.btnRollBack2, True)

        ' OleDb parameters are positional, so the ? is filled by the single added parameter
        ' regardless of its name. This reader stays open through the seeding below and is only
        ' read after the mapping arrays are built.
        sCommand = "Select Index, Tags, Category, sAlias From TagName Where SNum=? Order By Index"
        cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        rsTemp = cmd.ExecuteReader()

        ' Seeds default tags only when this serial has no TagName rows. Indexes carry on from
        ' group to group: I0 to I255 get 1 to 256, Q0 to Q127 get 257 to 384, M0 to M511 get 385
        ' to 896, AI0 to AI63 get 897 to 960, AQ0 to AQ31 get 961 to 992, and AM0 to AM511 get 993
        ' to 1504. lStart is still 0 here, so the first index is 1.
        If Not rsTemp.HasRows Then

            ' Each group has its own Try. An exception ends only that group's remaining inserts,
            ' and the next group continues numbering from the current lStart.
            Try
                lTemp1 = 0
                Do While lTemp1 <= 255
                    lStart = lStart + 1
                    ' Values are positional: the serial parameter, the running index, the tag
                    ' name, then two empty strings. The empty Category makes the read loop below
                    ' skip these rows.
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'I" & lTemp1 & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTemp1 = lTemp1 + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTemp1 = 0
                Do While lTemp1 <= 127
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'Q" & lTemp1 & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTemp1 = lTemp1 + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTemp1 = 0
                Do While lTemp1 <= 511
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'M" & lTemp1 & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTemp1 = lTemp1 + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTemp1 = 0
                Do While lTemp1 <= 63
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'AI" & lTemp1 & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTemp1 = lTemp1 + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTemp1 = 0
                Do While lTemp1 <= 31
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'AQ" & lTemp1 & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTemp1 = lTemp1 + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTemp1 = 0
                Do While lTemp1 <= 511
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'AM" & lTemp1 & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTemp1 = lTemp1 + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

        End If

        '1 based
        lStart = -1
        ' The mapping arrays mirror the seeded numbering. Slot lStart runs from 0 to 1503 and
        ' stores Index lStart + 1, so slot 256 holds Q0 with Index 257, which is what the numeric
        ' marker comments give. Both copies are filled on every load, whether or not seeding ran.
        lTemp1 = 0
        Do While lTemp1 <= 255
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "I" & lTemp1
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "I" & lTemp1
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTemp1 = lTemp1 + 1
        Loop

        '256
        lTemp1 = 0
        Do While lTemp1 <= 127
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "Q" & lTemp1
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "Q" & lTemp1
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTemp1 = lTemp1 + 1
        Loop

        '384
        lTemp1 = 0
        Do While lTemp1 <= 511
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "M" & lTemp1
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "M" & lTemp1
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTemp1 = lTemp1 + 1
        Loop

        '896
        lTemp1 = 0
        Do While lTemp1 <= 63
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "AI" & lTemp1
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "AI" & lTemp1
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTemp1 = lTemp1 + 1
        Loop

        '960
        lTemp1 = 0
        Do While lTemp1 <= 31
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "AQ" & lTemp1
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "AQ" & lTemp1
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTemp1 = lTemp1 + 1
        Loop

        '992
        lTemp1 = 0
        Do While lTemp1 <= 511
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "AM" & lTemp1
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "AM" & lTemp1
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTemp1 = lTemp1 + 1
        Loop

        ' Only rows with a non-empty Category are loaded. When seeding just ran, HasRows was false
        ' and this loop reads nothing. The first letter picks the group, and because analog tags
        ' start with A they never match the I, Q or M tests.
        Do While rsTemp.Read
            If rsTemp.Item("Category").ToString <> "" Then

                If Mid(rsTemp.Item("Tags").ToString, 1, 1) = "I" Then
                    ' Index becomes a 0-based slot by subtracting the group's first index: I10,
                    ' stored with Index 11, goes to slot 10. The string-to-number conversion
                    ' relies on Option Strict Off.
                    lIndex1 = (rsTemp.Item("Index").ToString) - 1
                    f_arrTagDI(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    f_arrTagDI(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    f_arrTagDI(lIndex1).Category = rsTemp.Item("Category").ToString
                    f_arrTagDI(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                    m_arrDBTagDI(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    m_arrDBTagDI(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    m_arrDBTagDI(lIndex1).Category = rsTemp.Item("Category").ToString
                    m_arrDBTagDI(lIndex1).sAlias = rsTemp.Item("sAlias").ToString
                ElseIf Mid(rsTemp.Item("Tags").ToString, 1, 1) = "Q" Then
                    ' Q tags start at Index 257, so Q5 with Index 262 lands in slot 5.
                    lIndex1 = (rsTemp.Item("Index").ToString) - 257
                    f_arrTagDQ(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    f_arrTagDQ(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    f_arrTagDQ(lIndex1).Category = rsTemp.Item("Category").ToString
                    f_arrTagDQ(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                    m_arrDBTagDQ(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    m_arrDBTagDQ(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    m_arrDBTagDQ(lIndex1).Category = rsTemp.Item("Category").ToString
                    m_arrDBTagDQ(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                ElseIf Mid(rsTemp.Item("Tags").ToString, 1, 1) = "M" Then
                    ' M slots subtract 385, the first M index, so M0 goes to slot 0.
                    lIndex1 = (rsTemp.Item("Index").ToString) - 385
                    f_arrTagDFlag(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    f_arrTagDFlag(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    f_arrTagDFlag(lIndex1).Category = rsTemp.Item("Category").ToString
                    f_arrTagDFlag(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                    m_arrDBTagDFlag(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    m_arrDBTagDFlag(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    m_arrDBTagDFlag(lIndex1).Category = rsTemp.Item("Category").ToString
                    m_arrDBTagDFlag(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                ElseIf Mid(rsTemp.Item("Tags").ToString, 1, 2) = "AI" Then
                    ' AI0 is Index 897, so AI3 at Index 900 lands in slot 3.
                    lIndex1 = (rsTemp.Item("Index").ToString) - 897
                    f_arrTagAI(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    f_arrTagAI(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    f_arrTagAI(lIndex1).Category = rsTemp.Item("Category").ToString
                    f_arrTagAI(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                    m_arrDBTagAI(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    m_arrDBTagAI(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    m_arrDBTagAI(lIndex1).Category = rsTemp.Item("Category").ToString
                    m_arrDBTagAI(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                ElseIf Mid(rsTemp.Item("Tags").ToString, 1, 2) = "AQ" Then
                    ' AQ slots subtract 961, the first AQ index.
                    lIndex1 = (rsTemp.Item("Index").ToString) - 961
                    f_arrTagAQ(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    f_arrTagAQ(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    f_arrTagAQ(lIndex1).Category = rsTemp.Item("Category").ToString
                    f_arrTagAQ(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                    m_arrDBTagAQ(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    m_arrDBTagAQ(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    m_arrDBTagAQ(lIndex1).Category = rsTemp.Item("Category").ToString
                    m_arrDBTagAQ(lIndex1).sAlias = rsTemp.Item("sAlias").ToString
                ElseIf Mid(rsTemp.Item("Tags").ToString, 1, 2) = "AM" Then
                    ' AM0 is Index 993, so AM511 at Index 1504 lands in slot 511.
                    lIndex1 = (rsTemp.Item("Index").ToString) - 993
                    f_arrTagAFlag(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    f_arrTagAFlag(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    f_arrTagAFlag(lIndex1).Category = rsTemp.Item("Category").ToString
                    f_arrTagAFlag(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                    m_arrDBTagAFlag(lIndex1).Index = CInt(rsTemp.Item("Index").ToString)
                    m_arrDBTagAFlag(lIndex1).Tags = rsTemp.Item("Tags").ToString
                    m_arrDBTagAFlag(lIndex1).Category = rsTemp.Item("Category").ToString
                    m_arrDBTagAFlag(lIndex1).sAlias = rsTemp.Item("sAlias").ToString

                End If
            End If
        Loop
        ' The reader is closed before the same variable is reused for the trend tables.
        rsTemp.Close()

        ' TrendHist gets eight default rows, Pen1 to Pen8, each set to None, when the serial has
        ' no rows there.
        sCommand = "Select SNum From TrendHist Where SNum=?"
        cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        rsTemp = cmd.ExecuteReader()

        If Not rsTemp.HasRows Then
            Try
                For lTemp1 = 1 To 8
                    sCommand = "Insert Into TrendHist Values(?,'Pen" & lTemp1 & "','None')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    rows = cmd.ExecuteNonQuery()
                Next lTemp1
            Catch ex As Exception
                ' On an insert failure the message is shown and the handler returns early, so the
                ' captions, the monitor timer and m_flgLoaded are never set.
                MsgBox(ex.Message)
                rsTemp.Close()
                Exit Sub
            End Try
        End If
        rsTemp.Close()


        sCommand = "Select SNum From TrendRealTime Where SNum=?"
        cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        rsTemp = cmd.ExecuteReader()

        If Not rsTemp.HasRows Then
            Try
                For lTemp1 = 1 To 8
                    ' TrendRealTime rows carry three more numeric values after the pen name and
                    ' None: 100, 100 and 0.
                    sCommand = "Insert Into TrendRealTime Values(?,'Pen" & lTemp1 & "','None'," & 100 & "," & 100 & "," & 0 & ")"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    rows = cmd.ExecuteNonQuery()
                Next lTemp1
            Catch ex As Exception
                MsgBox(ex.Message)
                rsTemp.Close()
                Exit Sub
            End Try
        End If
        rsTemp.Close()

        Me.StatusPolling.Image = Nothing

        Me.StatusMessage.Font = g_fFontA9

        Me.ProgressBar1.Size = New System.Drawing.Size(200, 22)

        Me.ProgressBar1.Visible = False
        Me.StatusStrip1.Size = New System.Drawing.Size(200, 17)
        Me.StatusPolling.Size = New System.Drawing.Size(200, 17)

        Me.SSTabController.Font = g_fFontA9
        Me.StatusPolling.Font = g_fFontA9
        ' Each year combo gets eleven entries, from ten years back through the current year, and
        ' starts on the current year.
        iYear = Microsoft.VisualBasic.DateAndTime.Year(Microsoft.VisualBasic.DateAndTime.Now)
        Me.cboDBYearFrom.Items.Clear()
        Me.cboDBYearTo.Items.Clear()
        Me.cboYearFrom.Items.Clear()
        Me.cboYearTo.Items.Clear()
        For i = iYear - 10 To iYear
            Me.cboDBYearFrom.Items.Add(i)
            Me.cboDBYearTo.Items.Add(i)
            Me.cboYearFrom.Items.Add(i)
            Me.cboYearTo.Items.Add(i)
        Next
        Me.cboDBYearFrom.Text = iYear
        Me.cboDBYearTo.Text = iYear

        Me.cboYearFrom.Text = iYear
        Me.cboYearTo.Text = iYear


        sMonth = Microsoft.VisualBasic.DateAndTime.Month(Microsoft.VisualBasic.DateAndTime.Now)
        ' Month and day are zero-padded like the fields above, so the combos show 07 rather than
        ' 7.
        sMonth = IIf(Len(sMonth) = 2, sMonth, "0" & sMonth)
        Me.cboDBMonthFrom.Text = sMonth
        Me.cboDBMonthTo.Text = sMonth

        Me.cboMonthFrom.Text = sMonth
        Me.cboMonthTo.Text = sMonth

        sDay = Microsoft.VisualBasic.DateAndTime.Day(Microsoft.VisualBasic.DateAndTime.Now)
        sDay = IIf(Len(sDay) = 2, sDay, "0" & sDay)
        Me.cboDBDayFrom.Text = sDay
        Me.cboDBDayTo.Text = sDay

        Me.cboDayFrom.Text = sDay
        Me.cboDayTo.Text = sDay
        ' Time bounds default to 00:00 through 23:59, so both the DB and the trend filters start
        ' by covering the whole current day.
        Me.cboDBHourFrom.Text = "00"
        Me.cboDBMinFrom.Text = "00"
        Me.cboDBHourTo.Text = "23"
        Me.cboDBMinTo.Text = "59"


        Me.cboHourFrom.Text = "00"
        Me.cboMinFrom.Text = "00"
        Me.cboHourTo.Text = "23"
        Me.cboMinTo.Text = "59"
        ' An asterisk is the starting value of the status, settings and protocol filters.
        Me.cboDBStatus.Text = "*"
        Me.cboStatus.Text = "*"

        Me.cboDBSettings.Text = "*"
        Me.cboSettings.Text = "*"

        Me.cboDBProtocol.Text = "*"
        Me.cboProtocol.Text = "*"

        ' The caption shows the database file, and m_sLastDBFile records which file this load
        ' used.
        Me.Text = LoadLangString("1100") & " - " & f_sDatabaseFile
        m_sLastDBFile = f_sDatabaseFile

        ' The tab-loaded flags are cleared here, before the tab handler is called below.
        m_flgInitializing = False
        m_flgTabControllerLoaded = False
        m_flgTabDatabaseLoaded = False
        m_flgTabHistTrendLoaded = False
        m_flgTabRTTrendLoaded = False

        OpenCategoryFile.InitialDirectory = System.Windows.Forms.Application.StartupPath

        ' LockWindowUpdate stops drawing of the form while the tab handler is called directly, and
        ' passing 0 lets drawing resume.
        LockWindowUpdate(CType(Me.Handle, Long))
        Call SSTabMain_SelectedIndexChanged(SSTabMain, eventArgs)
        LockWindowUpdate(0)
        TabController.Text = LoadLangString("0100")
        TabDatabase.Text = LoadLangString("1100")
        TabHistTrend.Text = LoadLangString("0101")
        TabRTTrend.Text = LoadLangString("0102")
        TabSystemInfo.Text = LoadLangString("0110")
        TabTagName.Text = LoadLangString("0111")
        ' These captions come from variables rather than LoadLangString, and sFlag is shared by
        ' the digital and analog flag tabs.
        TabDigital.Text = sDigital
        TabAnalog.Text = sAnalog
        TabCateAllTags.Text = LoadLangString("0114")
        TabFunBlock.Text = LoadLangString("0115")

        TabCategory.Text = LoadLangString("0210")
        TabTag.Text = LoadLangString("0220")
        TabFlag.Text = sFlag
        TabMisc.Text = sMisc
        TabAnalogFlag.Text = sFlag

        ' Each display combo offers the tag name and the alias, and starts on the tag name.
        Me.cboDisplayDIO.Items.Clear()
        Me.cboDisplayDIO.Items.Add(m_sTag)
        Me.cboDisplayDIO.Items.Add(m_sAlias)
        Me.cboDisplayDIO.Text = m_sTag

        Me.cboDisplayDFlag.Items.Clear()
        Me.cboDisplayDFlag.Items.Add(m_sTag)
        Me.cboDisplayDFlag.Items.Add(m_sAlias)
        Me.cboDisplayDFlag.Text = m_sTag

        Me.cboDisplayAIO.Items.Clear()
        Me.cboDisplayAIO.Items.Add(m_sTag)
        Me.cboDisplayAIO.Items.Add(m_sAlias)
        Me.cboDisplayAIO.Text = m_sTag

        Me.cboDisplayAFlag.Items.Clear()
        Me.cboDisplayAFlag.Items.Add(m_sTag)
        Me.cboDisplayAFlag.Items.Add(m_sAlias)
        Me.cboDisplayAFlag.Text = m_sTag

        Me.cboDisplayDB.Items.Clear()
        Me.cboDisplayDB.Items.Add(m_sTag)
        Me.cboDisplayDB.Items.Add(m_sAlias)
        Me.cboDisplayDB.Text = m_sTag

        ' The disconnect limit is 3 for TCP_RTU clients and 5 for other Ethernet clients. Without
        ' an Ethernet connection it keeps whatever value it already had.
        If g_isEthernetConnected = True Then

            If g_strClientType = "TCP_RTU" Then
                m_iDisconnectedLimit = 3
            Else
                m_iDisconnectedLimit = 5
            End If
        End If

        m_isARController = True

        ' The monitor timer is enabled and m_flgLoaded set only after every earlier step has run
        ' without returning early.
        Me.TimerMonitor.Enabled = True
        m_flgLoaded = True

    End Sub

#End Region

End Class
