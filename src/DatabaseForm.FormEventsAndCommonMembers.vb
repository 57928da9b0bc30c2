Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Threading

''' <summary>
''' Members of the 1188 database screen that its twins (DatabaseForm2, DatabaseForm3) hold under
''' the same names: form events, category combos, trend and function-block polling.
''' </summary>
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Digital monitor pages: the value is m_iDigitalOption, set by the option buttons.
    ''' </summary>
    Private Enum eDigitalOption
        None = 0
        DigitalInput = 1            'I0-I255, coil 0
        DigitalOutput = 2           'Q0-Q127, coil 256
        InputForceOn = 3            'input force on, coil 1024
        InputForceOff = 4           'input force off, coil 1280
        OutputForceOn = 5           'output force on, coil 1536
        OutputForceOff = 6          'output force off, coil 1664
        DigitalFlag0_255 = 7        'M0-M255, coil 384
        DigitalFlag256_511 = 8      'M256-M511, coil 640
    End Enum

    Private m_arrCateMain() As structMain

    Private m_iDIQCalledCount As Integer
    Private m_iDFlagCalledCount As Integer
    Private m_iAIQCalledCount As Integer
    Private m_iAFlagCalledCount As Integer
    Private m_iCateAllTagsCalledCount As Integer
    Private m_iDBCalledCount As Integer
    Private m_sCateAllTagsMainID As String
    Private m_sCateAllTagsSubID As String

    Private m_iFunBlockOption As Integer
    Private m_iFunBlockAddr As Integer
    Private m_iGridAnalogHeight As Integer
    Private _addressText As String
    Private _addressTextZero As String

    Private m_flgExitTabChanged As Boolean
    Private m_flgTabControllerLoaded As Boolean
    Private m_flgTabDatabaseLoaded As Boolean
    Private m_flgTabHistTrendLoaded As Boolean
    Private m_flgTabRTTrendLoaded As Boolean
    Private m_isFromResize As Boolean

    'Sub category query parts (GetSubQuery)
    Private m_sSubSelectFrom As String
    Private m_sSubWhere As String
    Private m_objSubAnd1 As Object
    Private m_objSubAnd2 As Object
    Private m_objSubAnd3 As Object
    Private m_objSubAnd4 As Object
    Private m_objSubAnd5 As Object
    Private m_sSubOrderBy As String

    'Tab-Symbol
    Private SSTabPageL1 As TabPage
    Private SSTabPageL2 As TabPage

    'Last DB
    Private m_sLastDBFile As String

    'Returned by frmSetRealTimePens
    Public f_sData As String
    Public f_iMax As Integer
    Public f_iHigh As Integer
    Public f_iLow As Integer
    Public f_flgCancel As Boolean

    Private m_flgMainSwitchOnOff As Boolean
    Private m_flgMainAlarmOnOff As Boolean
    Private m_ChartSpace As AxOWC11.AxChartSpace
    Private m_ChartRealTime As Microsoft.Office.Interop.Owc11.ChChart

    Private m_sMainStatus As String
    Private m_objMainUpdateFocus As Object
    Private m_Reader As OleDbDataReader
    Private _polledData As String
    Private _response As String
    Private _responseBuffer2 As String

    Private m_sAudioFile As String
    Private objControlPlay As QuartzTypeLib.IMediaControl
    Private objPositionPlay As QuartzTypeLib.IMediaPosition

    Private Sub frmDB1188_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim lStart As Integer
        Dim lIndex1, i As Integer
        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim rsTemp As System.Data.OleDb.OleDbDataReader
        Dim lTagNum As Integer
        Dim sCommand As String
        Dim rows As Integer
        Dim sModbusResponse As String = ""
        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sTemp3 As String, sTemp4 As String, sTemp5 As String, sTemp6 As String

        Dim sMonth As String
        Dim sDay As String
        Dim iYear As Integer

        m_iMainCurrentRow = 0 '0 based
        m_sMainAction = ""
        m_sMainStatus = "Status : "
        Me.lblMainStatus.Text = m_sMainStatus & "None"

        '0 based
        m_iSubCurrentRow = 0
        m_sSubAction = ""
        m_sSubStatus = "Status : "
        Me.lblSubStatus.Text = m_sSubStatus & "None"

        m_iCurrentRow = 0
        m_sAction = ""
        m_sTagStatus = "Status : "
        Me.lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")


        g_flgExitRowEnter = True
        System.Threading.Thread.Sleep(1)

        If f_sProtocol = "RTU" Then
            sModbusResponse = Modbus03H_RTU(f_iStation, 214, 6, False)
        ElseIf f_sProtocol = "ASCII" Then
            sModbusResponse = Modbus03H_ASCII(f_iStation, 214, 6, False)
        End If

        ' The six registers read from address 214 are taken as six 4-character pieces and joined
        ' into a 24-character serial number. If the protocol is neither RTU nor ASCII, the
        ' response stays empty, Mid returns empty strings, and the serial number is empty.
        sTemp1 = Mid(sModbusResponse, 1, 4)
        sTemp2 = Mid(sModbusResponse, 5, 4)
        sTemp3 = Mid(sModbusResponse, 9, 4)
        sTemp4 = Mid(sModbusResponse, 13, 4)
        sTemp5 = Mid(sModbusResponse, 17, 4)
        sTemp6 = Mid(sModbusResponse, 21, 4)
        m_sSNum = sTemp1 & sTemp2 & sTemp3 & sTemp4 & sTemp5 & sTemp6
        Me.cboDBSNum.Text = m_sSNum

        Call InitialMainStruct()
        Call InitialSubStruct()
        Call InitialDBMainStruct()
        Call InitialDBSubStruct()

        Me.SSTabMain.Height = Me.ClientSize.Height - 35
        Me.SSTabMain.Width = Me.ClientSize.Width - 15
        Me.SSTabMain.Font = g_fFontA9

        Me.SSTabController.Height = Me.SSTabMain.Height - 43
        Me.SSTabController.Width = Me.SSTabMain.Width - 25

        m_objMainKey = Me.MainID
        m_objMainUpdateFocus = Me.MDesc

        m_objSubKey = Me.SubID
        m_objSubUpdateFocus = Me.SDesc

        m_sTableName = "TagName"

        m_objKey = Me.Tags
        m_objUpdateFocus = Me.Tags

        m_sYear = Now.Year
        m_sMonth = Now.Month

        ' Pads to two digits, so month 3 becomes "03".
        m_sMonth = IIf(Len(m_sMonth) = 2, m_sMonth, "0" & m_sMonth)

        m_sDay = Now.Day
        m_sDay = IIf(Len(m_sDay) = 2, m_sDay, "0" & m_sDay)

        m_sMainTableName = "CategoryPrimary"

        ' Single quotes in the serial number are doubled so the value stays inside the SQL string
        ' literal.
        m_sMainSelectFrom = "Select * From " & m_sMainTableName & " Where sNum='" & m_sSNum.Replace("'", "''") & "' "
        m_sMainAnd = ""
        m_sMainOrderBy = "Order By MDesc"


        Call gs_FillDataTable(m_dtMainTable, Me.GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)

        Call gs_DisplayRecord(Me.grpMainClass, Me.lblMainRecord, m_dtMainTable, Me.GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)


        m_sSubTableName = "CategorySecondary"

        m_sSubSelectFrom = "Select SubID, SDesc From " & m_sSubTableName
        m_sSubWhere = " Where sNum='" & m_sSNum.Replace("'", "''") & "' "
        m_sSubAndHead1 = "And MainID="
        m_objSubAnd1 = Me.MainID

        m_sSubOrderBy = "Order By SDesc"

        Call gs_FillDataTable(m_dtSubTable, Me.GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
        Call gs_DisplayRecord(Me.grpSubClass, Me.lblSubRecord, m_dtSubTable, Me.GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

        Call gs_SetControlsEnabled(Me.grpMainClass, Me.btnCommit1, Me.btnRollBack1, True)
        Call gs_SetControlsEnabled(Me.grpSubClass, Me.btnCommit2, Me.btnRollBack2, True)

        sCommand = "Select Index, Tags, Category, sAlias From TagName Where SNum=? Order By Index"
        cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        rsTemp = cmd.ExecuteReader()

        ' Tag rows are seeded only when this controller has no TagName rows at all. A partial set
        ' is never completed here. Each block has its own Try, so a failure ends only that block's
        ' inserts.
        If Not rsTemp.HasRows Then

            Try
                lTagNum = 0
                ' The six blocks create 256 I, 128 Q, 512 M, 64 AI, 32 AQ and 512 AM tags, 1504
                ' rows in all. lStart starts at 0 and is incremented before each insert, so Index
                ' runs 1..1504 in this block order. The offsets used when reading rows back rely
                ' on that order.
                Do While lTagNum <= 255
                    lStart = lStart + 1
                    ' The insert has no column list, so the values must follow the table's column
                    ' order. The first value is the SNum parameter, then Index, the tag name, and
                    ' two empty strings. OleDb binds "?" by position, so the parameter name passed
                    ' to AddWithValue is not used for matching.
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'I" & lTagNum & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTagNum = lTagNum + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTagNum = 0
                Do While lTagNum <= 127
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'Q" & lTagNum & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTagNum = lTagNum + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTagNum = 0
                Do While lTagNum <= 511
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'M" & lTagNum & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTagNum = lTagNum + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTagNum = 0
                Do While lTagNum <= 63
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'AI" & lTagNum & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTagNum = lTagNum + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTagNum = 0
                Do While lTagNum <= 31
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'AQ" & lTagNum & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTagNum = lTagNum + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

            Try
                lTagNum = 0
                Do While lTagNum <= 511
                    lStart = lStart + 1
                    sCommand = "Insert Into TagName Values(?," & lStart & ",'AM" & lTagNum & "','','')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)

                    rows = cmd.ExecuteNonQuery()
                    lTagNum = lTagNum + 1
                Loop
            Catch ex As Exception
                sCommand = sCommand
            End Try

        End If

        '1 based
        lStart = -1
        ' Array positions are zero-based and each entry's Index is its position + 1. This lines
        ' the entries up with the Index values inserted above: position 0 holds I0 with Index 1,
        ' and position 1503 holds AM511 with Index 1504. Both mapping arrays get identical entries
        ' and must hold at least 1504 elements.
        lTagNum = 0
        Do While lTagNum <= 255
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "I" & lTagNum
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "I" & lTagNum
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTagNum = lTagNum + 1
        Loop

        '256
        lTagNum = 0
        Do While lTagNum <= 127
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "Q" & lTagNum
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "Q" & lTagNum
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTagNum = lTagNum + 1
        Loop

        '384
        lTagNum = 0
        Do While lTagNum <= 511
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "M" & lTagNum
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "M" & lTagNum
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTagNum = lTagNum + 1
        Loop

        '896
        lTagNum = 0
        Do While lTagNum <= 63
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "AI" & lTagNum
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "AI" & lTagNum
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTagNum = lTagNum + 1
        Loop

        '960
        lTagNum = 0
        Do While lTagNum <= 31
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "AQ" & lTagNum
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "AQ" & lTagNum
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTagNum = lTagNum + 1
        Loop

        '992
        lTagNum = 0
        Do While lTagNum <= 511
            lStart = lStart + 1
            f_arrTagIndexMapping(lStart).Tags = "AM" & lTagNum
            f_arrTagIndexMapping(lStart).Index = lStart + 1

            m_arrDBTagIndexMapping(lStart).Tags = "AM" & lTagNum
            m_arrDBTagIndexMapping(lStart).Index = lStart + 1

            lTagNum = lTagNum + 1
        Loop

        ' This reader was opened before any seeding. When the tags were just inserted it has no
        ' rows, so nothing is read. The new rows have empty Category and would be skipped anyway.
        Do While rsTemp.Read
            ' Only tags with a category fill the per-type arrays. The other slots keep whatever
            ' values they already hold.
            If rsTemp.Item("Category").ToString <> "" Then

                ' The single-letter checks cannot catch AI, AQ or AM tags, because those start
                ' with "A".
                If Mid(rsTemp.Item("Tags").ToString, 1, 1) = "I" Then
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
        rsTemp.Close()

        sCommand = "Select SNum From TrendHist Where SNum=?"
        cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        rsTemp = cmd.ExecuteReader()

        ' Eight pens, Pen1..Pen8, are created set to 'None', but only when the controller has no
        ' TrendHist rows yet.
        If Not rsTemp.HasRows Then
            Try
                For lTagNum = 1 To 8
                    sCommand = "Insert Into TrendHist Values(?,'Pen" & lTagNum & "','None')"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    rows = cmd.ExecuteNonQuery()
                Next lTagNum
            Catch ex As Exception
                ' On an insert failure the message is shown and the rest of the load is skipped.
                ' The monitor timer is then never enabled and m_flgLoaded stays unset.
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
                For lTagNum = 1 To 8
                    ' Only SNum is a parameter. The pen name, 'None' and the three numbers are
                    ' written into the SQL as literals, in table column order.
                    sCommand = "Insert Into TrendRealTime Values(?,'Pen" & lTagNum & "','None'," & 100 & "," & 100 & "," & 0 & ")"
                    cmd = New System.Data.OleDb.OleDbCommand(sCommand, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    rows = cmd.ExecuteNonQuery()
                Next lTagNum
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
        iYear = Microsoft.VisualBasic.DateAndTime.Year(Microsoft.VisualBasic.DateAndTime.Now)
        Me.cboDBYearFrom.Items.Clear()
        Me.cboDBYearTo.Items.Clear()
        Me.cboYearFrom.Items.Clear()
        Me.cboYearTo.Items.Clear()
        ' The year lists run from ten years back up to the current year, which gives eleven
        ' entries.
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
        ' The default time range covers the whole day, 00:00 through 23:59.
        Me.cboDBHourFrom.Text = "00"
        Me.cboDBMinFrom.Text = "00"
        Me.cboDBHourTo.Text = "23"
        Me.cboDBMinTo.Text = "59"


        Me.cboHourFrom.Text = "00"
        Me.cboMinFrom.Text = "00"
        Me.cboHourTo.Text = "23"
        Me.cboMinTo.Text = "59"
        Me.cboDBStatus.Text = "*"
        Me.cboStatus.Text = "*"

        Me.cboDBSettings.Text = "*"
        Me.cboSettings.Text = "*"

        Me.cboDBProtocol.Text = "*"
        Me.cboProtocol.Text = "*"

        Me.Text = LoadLangString("1100") & " - " & f_sDatabaseFile
        m_sLastDBFile = f_sDatabaseFile

        ' The tab-loaded flags are cleared before the tab handler is called below, so that call
        ' sees every tab as not yet loaded.
        m_flgInitializing = False
        m_flgTabControllerLoaded = False
        m_flgTabDatabaseLoaded = False
        m_flgTabHistTrendLoaded = False
        m_flgTabRTTrendLoaded = False

        OpenCategoryFile.InitialDirectory = System.Windows.Forms.Application.StartupPath

        ' Redrawing of this window is suspended while the selected tab is set up. Passing 0
        ' releases the lock, and the release must follow even if more code is added between the
        ' two calls.
        LockWindowUpdate(CType(Me.Handle, Long))
        Call SSTabMain_SelectedIndexChanged(SSTabMain, eventArgs)
        LockWindowUpdate(0)
        TabController.Text = LoadLangString("0100")
        TabDatabase.Text = LoadLangString("1100")
        TabHistTrend.Text = LoadLangString("0101")
        TabRTTrend.Text = LoadLangString("0102")
        TabSystemInfo.Text = LoadLangString("0110")
        TabTagName.Text = LoadLangString("0111")
        TabDigital.Text = sDigital
        TabAnalog.Text = sAnalog
        TabCateAllTags.Text = LoadLangString("0114")
        TabFunBlock.Text = LoadLangString("0115")

        TabCategory.Text = LoadLangString("0210")
        TabTag.Text = LoadLangString("0220")
        TabFlag.Text = sFlag
        TabMisc.Text = sMisc
        TabAnalogFlag.Text = sFlag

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

        ' Monitoring starts only after the serial number, index tables and tag arrays are filled.
        ' m_flgLoaded is set last.
        Me.TimerMonitor.Enabled = True
        m_flgLoaded = True

    End Sub

    ''' <summary>
    ''' Closing is refused outright while an Excel export runs. With unsaved writes, answering No
    ''' keeps the form open and Yes goes on closing.
    ''' </summary>
    Private Sub frmDB1188_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If m_flgExportingToExcel Then
            e.Cancel = True
            Exit Sub
        ElseIf m_flgWriteToDB Then

            Dim iRes As Integer
            iRes = MsgBox(LoadLangString("9012") & vbCrLf & LoadLangString("9013") & Space(6) & vbCrLf & LoadLangString("9009"), MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ATC")
            If iRes = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If

        End If

        ' Timers are stopped before the database cleanup so they cannot fire during it or after
        ' the form is disposed.
        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False
        g_flgSignalFromController = False

        Dim strSQL As String
        Dim strDBName As String

        Dim sSql2 As String
        Dim rst2 As OleDbDataReader
        Dim cmd2 As OleDbCommand
        Dim i As Integer
        Dim s() As String

        ' The cleanup below must run against the local ARController.mdb, so the shared connection
        ' is reopened on it whenever another file was last in use. If the reopen fails, the form
        ' exits without any cleanup.
        If Not m_sLastDBFile = Application.StartupPath & "\ARController.mdb" Then
            strDBName = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController.mdb"
            Try
                g_cnControl.Close()
                g_cnControl = New OleDbConnection(strDBName)
                g_cnControl.Open()
            Catch ex As Exception
                ExitForm()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        ' All serial numbers are read into the array and the reader is closed before any row is
        ' deleted, so no reader over SerialNumber is open while rows are removed from it.
        strSQL = "Select * From SerialNumber"
        ReDim s(0)
        i = -1
        Dim cmdThis2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, g_cnControl)
        Dim rstThis2 As OleDb.OleDbDataReader = cmdThis2.ExecuteReader
        Do While rstThis2.Read
            i += 1
            ReDim Preserve s(i)
            s(i) = rstThis2.Item("SNum").ToString
        Loop
        rstThis2.Close()

        ' i stays -1 when the table is empty. ReDim s(0) still leaves one blank slot, so this
        ' guard stops that slot from being checked and deleted.
        If i > -1 Then
            For Mmm = 0 To UBound(s)
                sSql2 = "Select SNum From Main Where SNum=?"
                cmd2 = New OleDbCommand(sSql2, g_cnControl)
                cmd2.Parameters.AddWithValue("SNum", s(Mmm))
                rst2 = cmd2.ExecuteReader

                ' A serial number is removed only when no Main record uses it.
                If Not rst2.HasRows Then
                    m_sSql = "Delete From SerialNumber Where SNum=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("SNum", s(Mmm))
                    ' A failed delete is ignored, and the remaining values are still checked.
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception

                    End Try

                End If
                rst2.Close()
            Next
        End If

        ' Same pass for firmware versions: Firmware.Version is matched against Main.Firmware.
        ReDim s(0)
        i = -1
        strSQL = "Select * From Firmware"
        cmdThis2 = New OleDb.OleDbCommand(strSQL, g_cnControl)
        rstThis2 = cmdThis2.ExecuteReader
        Do While rstThis2.Read
            i += 1
            ReDim Preserve s(i)
            s(i) = rstThis2.Item("Version").ToString
        Loop
        rstThis2.Close()

        If i > -1 Then
            For Mmm = 0 To UBound(s)
                sSql2 = "Select Firmware From Main Where Firmware=?"
                cmd2 = New OleDbCommand(sSql2, g_cnControl)
                cmd2.Parameters.AddWithValue("Firmware", s(Mmm))
                rst2 = cmd2.ExecuteReader

                If Not rst2.HasRows Then
                    m_sSql = "Delete From Firmware Where Version=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("Version", s(Mmm))
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception

                    End Try

                End If
                rst2.Close()

            Next
        End If

        ExitForm()

        Me.Dispose()


    End Sub

    ''' <summary>
    ''' While m_flgExitKeyDown is set, all shortcuts are ignored.
    ''' </summary>
    Private Sub frmDB1188_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If m_flgExitKeyDown = True Then
            Exit Sub
        End If
        ' m_iGridSelected picks which button set the keys drive. When no action is pending, F1 to
        ' F4 and Delete run Query, Add, Update and Delete, but only if that button is enabled and
        ' visible.
        If m_iGridSelected = 1 Then
            If m_sMainAction = "" Then
                If e.KeyCode = Keys.F1 Then
                    If btnQuery1.Enabled = False OrElse btnQuery1.Visible = False Then
                        Exit Sub
                    End If
                    btnQuery1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F2 Then
                    If btnAdd1.Enabled = False OrElse btnAdd1.Visible = False Then
                        Exit Sub
                    End If
                    btnAdd1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F3 Then
                    If btnUpdate1.Enabled = False OrElse btnUpdate1.Visible = False Then
                        Exit Sub
                    End If
                    btnUpdate1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F4 Then
                    ' Alt+F4 is left alone so it is not taken as a delete.
                    If e.Alt = True Then
                        Exit Sub
                    End If
                    If btnDel1.Enabled = False OrElse btnDel1.Visible = False Then
                        Exit Sub
                    End If
                    btnDel1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Delete Then
                    If btnDel1.Enabled = False OrElse btnDel1.Visible = False Then
                        Exit Sub
                    End If
                    btnDel1_Click(sender, New System.EventArgs)
                End If
                Exit Sub
            End If
            'Rollback or Commit
            If e.KeyCode = Keys.Escape Then
                btnRollBack1_Click(sender, New System.EventArgs)
            ElseIf e.KeyCode = Keys.Enter Then
                btnCommit1_Click(sender, New System.EventArgs)
            End If
        ElseIf m_iGridSelected = 2 Then
            If m_sSubAction = "" Then
                If e.KeyCode = Keys.F1 Then
                    If btnQuery2.Enabled = False OrElse btnQuery2.Visible = False Then
                        Exit Sub
                    End If
                    btnQuery2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F2 Then
                    If btnAdd2.Enabled = False OrElse btnAdd2.Visible = False Then
                        Exit Sub
                    End If
                    btnAdd2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F3 Then
                    If btnUpdate2.Enabled = False OrElse btnUpdate2.Visible = False Then
                        Exit Sub
                    End If
                    btnUpdate2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F4 Then
                    If e.Alt = True Then
                        Exit Sub
                    End If
                    If btnDel2.Enabled = False OrElse btnDel2.Visible = False Then
                        Exit Sub
                    End If
                    btnDel2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Delete Then
                    If btnDel2.Enabled = False OrElse btnDel2.Visible = False Then
                        Exit Sub
                    End If
                    btnDel2_Click(sender, New System.EventArgs)
                End If
                Exit Sub
            End If
            'Rollback or Commit
            If e.KeyCode = Keys.Escape Then
                btnRollBack2_Click(sender, New System.EventArgs)
            ElseIf e.KeyCode = Keys.Enter Then
                btnCommit2_Click(sender, New System.EventArgs)
            End If
        ElseIf m_iGridSelected = 3 Then
            If m_sAction = "" Then
                If e.KeyCode = Keys.F1 Then
                    If btnQuery.Enabled = False OrElse btnQuery.Visible = False Then
                        Exit Sub
                    End If
                    btnQuery_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F2 Then
                    If btnAdd.Enabled = False OrElse btnAdd.Visible = False Then
                        Exit Sub
                    End If
                    btnAdd_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F3 Then
                    If btnUpdate.Enabled = False OrElse btnUpdate.Visible = False Then
                        Exit Sub
                    End If
                    btnUpdate_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F4 Then
                    If e.Alt = True Then
                        Exit Sub
                    End If
                    If btnDel.Enabled = False OrElse btnDel.Visible = False Then
                        Exit Sub
                    End If
                    btnDel_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Delete Then
                    ' On grid 3, the Delete key also requires m_flgHandleDel, while F4 does not.
                    If btnDel.Enabled = False OrElse btnDel.Visible = False OrElse m_flgHandleDel = False Then
                        Exit Sub
                    End If
                    btnDel_Click(sender, New System.EventArgs)
                End If
                Exit Sub
            End If
            'Rollback or Commit
            If e.KeyCode = Keys.Escape Then
                btnRollBack_Click(sender, New System.EventArgs)
            ElseIf e.KeyCode = Keys.Enter Then
                btnCommit_Click(sender, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the main categories for m_sSNum, ordered by MainID. On return the array length
    ''' equals the row count, or the array is Nothing when there are no rows, so callers must
    ''' test for Nothing rather than for zero length.
    ''' </summary>
    Private Sub InitialMainStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, MDesc From CategoryPrimary Where SNum=? Order By MainID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        ' OleDb binds parameters to the ? marks by position, so the name is ignored. A Nothing
        ' serial number is sent as an empty string.
        command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ' This grows the array by one slot for each row. On a reload the first pass
                ' trims an older, longer array to one slot, so no stale entries stay behind.
                ReDim Preserve m_arrCateMain(iIndex)
                ' ToString turns a DBNull field into an empty string.
                m_arrCateMain(iIndex).sMainID = datareader("MainID").ToString
                m_arrCateMain(iIndex).sMDesc = datareader("MDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrCateMain = Nothing
        End If
        datareader.Close()
    End Sub

    Private Function GetSubQuery(ByVal strAndLike As String) As String

        Dim sSub As String
        Dim flgExists As Boolean

        ' A clause is rebuilt only when its head is set. With an empty head, the matching
        ' m_sSubAnd field keeps whatever value it already had.
        flgExists = Not (m_sSubAndHead1 = "")
        ' Single quotes in the text are doubled so they cannot end the SQL literal. For example,
        ' it's becomes 'it''s'.
        If flgExists Then m_sSubAnd1 = m_sSubAndHead1 & "'" & Replace(CStr(m_objSubAnd1.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead2 = "")
        If flgExists Then m_sSubAnd2 = m_sSubAndHead2 & "'" & Replace(CStr(m_objSubAnd2.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead3 = "")
        If flgExists Then m_sSubAnd3 = m_sSubAndHead3 & "'" & Replace(CStr(m_objSubAnd3.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead4 = "")
        If flgExists Then m_sSubAnd4 = m_sSubAndHead4 & "'" & Replace(CStr(m_objSubAnd4.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead5 = "")
        If flgExists Then m_sSubAnd5 = m_sSubAndHead5 & "'" & Replace(CStr(m_objSubAnd5.Text), "'", "''") & "' "

        ' strAndLike is inserted as given between the AND clauses and ORDER BY, so the caller
        ' supplies its own leading keyword.
        sSub = m_sSubSelectFrom & m_sSubWhere & m_sSubAnd1 & m_sSubAnd2 & m_sSubAnd3 & m_sSubAnd4 & m_sSubAnd5 & strAndLike & " " & m_sSubOrderBy

        GetSubQuery = sSub

    End Function

    ''' <summary>
    ''' obj is late-bound and must expose Font, Left and Top. Only iSize 8 or 9 sets a font, and any
    ''' other value leaves the font unchanged.
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, Optional ByVal iSize As Integer = 9)

        If iSize = 8 Then
            obj.Font = g_fFontA8
        ElseIf iSize = 9 Then
            obj.Font = g_fFontA9
        End If
        obj.Left = x
        obj.Top = y

    End Sub

    ''' <summary>
    ''' Same as SetPos but also sets Width and Height, so obj must expose those too.
    ''' </summary>
    Private Sub SetPosII(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, Optional ByVal iSize As Integer = 9)

        If iSize = 8 Then
            obj.Font = g_fFontA8
        ElseIf iSize = 9 Then
            obj.Font = g_fFontA9

        End If
        obj.Left = x
        obj.Top = y
        obj.Width = w
        obj.Height = h

    End Sub

    Private Sub SetSystemInfo()

        Dim iShrink As Integer = 0

        StatusStrip1.Size = New System.Drawing.Size(200, 17)
        StatusPolling.Size = New System.Drawing.Size(200, 17)
        SSTabController.Font = g_fFontA9
        StatusPolling.Font = g_fFontA9

        grpBasicInfo.SetBounds(30, 30, 344, 95)
        grpBasicInfo.Text = " " & LoadLangString("0130") & " "
        grpBasicInfo.Font = g_fFontA9
        SetPosII(FirmwareVersionLabel, 16, 21, 87, 15, 9)
        FirmwareVersionLabel.Text = LoadLangString("0131")
        SetPosII(SerialNoLabel, 16, 45, 87, 15, 9)
        SerialNoLabel.Text = LoadLangString("0132")
        SetPosII(lblTemp, 16, 68, 87, 15, 9)
        lblTemp.Text = LoadLangString("0133")

        lblFirmware.SetBounds(106, 21, 219, 16)
        lblFirmware.Font = g_fFontA9
        lblSerialNumber.SetBounds(106, 44, 219, 16)
        lblSerialNumber.Font = g_fFontA9
        lblInterTemp.SetBounds(106, 67, 219, 16)
        lblInterTemp.Font = g_fFontA9

        ' For languages other than English, captions shrink by 20 and values move 20 left. For
        ' example, FirmwareVersionLabel becomes 67 wide ending at 83, and lblFirmware starts at 86, which keeps
        ' the 3-pixel gap.
        If Not frmMainMDI.f_sLanguage = "Eng" Then
            iShrink = 20
            FirmwareVersionLabel.Width = FirmwareVersionLabel.Width - iShrink
            SerialNoLabel.Width = SerialNoLabel.Width - iShrink
            lblTemp.Width = lblTemp.Width - iShrink
            lblFirmware.Left = lblFirmware.Left - iShrink
            lblSerialNumber.Left = lblSerialNumber.Left - iShrink
            lblInterTemp.Left = lblInterTemp.Left - iShrink
        End If

        grpMisc.SetBounds(30, 140, 344, 243)
        grpMisc.Text = " " & LoadLangString("0140") & " "
        grpMisc.Font = g_fFontA9
        SetPosII(LcmShortLabel, 29, 32, 179, 15, 9)
        LcmShortLabel.Text = LoadLangString("0141")
        SetPosII(ControllerFaultShortLabel, 29, 60, 179, 15, 9)
        ControllerFaultShortLabel.Text = LoadLangString("0142")
        SetPosII(ScanTimeFlagShortLabel, 29, 88, 179, 15, 9)
        ScanTimeFlagShortLabel.Text = LoadLangString("0143")
        SetPosII(ScanCycleTimeShortLabel, 29, 116, 179, 15, 9)
        ScanCycleTimeShortLabel.Text = LoadLangString("0144")
        SetPosII(PowerOnHourShortLabel, 29, 144, 179, 15, 9)
        PowerOnHourShortLabel.Text = LoadLangString("0145")
        SetPosII(PowerOnCountShortLabel, 29, 172, 179, 15, 9)
        PowerOnCountShortLabel.Text = LoadLangString("0146")
        SetPosII(DownloadNumShortLabel, 29, 200, 179, 15, 9)
        DownloadNumShortLabel.Text = LoadLangString("0147")
        lblLCMCtrol.SetBounds(211, 31, 97, 16)
        lblLCMCtrol.Font = g_fFontA9
        lblControllerFault.SetBounds(211, 59, 97, 16)
        lblControllerFault.Font = g_fFontA9
        lblScanTimeFlag.SetBounds(211, 87, 97, 16)
        lblScanTimeFlag.Font = g_fFontA9
        lblScanCycleTime.SetBounds(211, 115, 97, 16)
        lblScanCycleTime.Font = g_fFontA9
        lblPowerOnHour.SetBounds(211, 143, 97, 16)
        lblPowerOnHour.Font = g_fFontA9
        lblPowerOnCount.SetBounds(211, 171, 97, 16)
        lblPowerOnCount.Font = g_fFontA9
        lblDownloadNum.SetBounds(211, 199, 97, 16)
        lblDownloadNum.Font = g_fFontA9

        ' Same shift of 40 here: captions become 139 wide ending at 168, and values start at 171.
        If Not frmMainMDI.f_sLanguage = "Eng" Then
            iShrink = 40
            LcmShortLabel.Width = LcmShortLabel.Width - iShrink
            ControllerFaultShortLabel.Width = ControllerFaultShortLabel.Width - iShrink
            ScanTimeFlagShortLabel.Width = ScanTimeFlagShortLabel.Width - iShrink
            ScanCycleTimeShortLabel.Width = ScanCycleTimeShortLabel.Width - iShrink
            PowerOnHourShortLabel.Width = PowerOnHourShortLabel.Width - iShrink
            PowerOnCountShortLabel.Width = PowerOnCountShortLabel.Width - iShrink
            DownloadNumShortLabel.Width = DownloadNumShortLabel.Width - iShrink


            lblLCMCtrol.Left = lblLCMCtrol.Left - iShrink
            lblControllerFault.Left = lblControllerFault.Left - iShrink
            lblScanTimeFlag.Left = lblScanTimeFlag.Left - iShrink
            lblScanCycleTime.Left = lblScanCycleTime.Left - iShrink
            lblPowerOnHour.Left = lblPowerOnHour.Left - iShrink
            lblPowerOnCount.Left = lblPowerOnCount.Left - iShrink
            lblDownloadNum.Left = lblDownloadNum.Left - iShrink
        End If

        grpSysStatus.SetBounds(395, 30, 217, 71)
        grpSysStatus.Text = " " & LoadLangString("0160") & " "
        grpSysStatus.Font = g_fFontA9
        SetPosII(lblSysStatus1, 56, 21, 14, 15, 9)
        SetPosII(lblSysStatus2, 56, 46, 14, 15, 9)
        lblStatus1.SetBounds(73, 20, 90, 16)
        lblStatus1.Font = g_fFontA9
        lblStatus2.SetBounds(73, 45, 90, 16)
        lblStatus2.Font = g_fFontA9


        grpHistTemp.SetBounds(395, 115, 217, 71)
        grpHistTemp.Text = " " & LoadLangString("0170") & " "
        grpHistTemp.Font = g_fFontA9
        SetPosII(lblHisTempMin, 20, 21, 50, 15, 9)
        lblHisTempMin.Text = LoadLangString("0171")
        SetPosII(lblHisTempMax, 20, 46, 50, 15, 9)
        lblHisTempMax.Text = LoadLangString("0172")

        lblHistMinTemp.SetBounds(73, 20, 90, 16)
        lblHistMinTemp.Font = g_fFontA9
        lblHistMaxTemp.SetBounds(73, 45, 90, 16)
        lblHistMaxTemp.Font = g_fFontA9


        grpLastShutdown.SetBounds(395, 200, 217, 71)
        grpLastShutdown.Text = " " & LoadLangString("0190") & " "
        grpLastShutdown.Font = g_fFontA9
        SetPosII(lblLastShutDate, 20, 21, 40, 15, 9)
        lblLastShutDate.Text = LoadLangString("0191")
        SetPosII(lblLastShutTime, 20, 46, 40, 15, 9)
        lblLastShutTime.Text = LoadLangString("0192")

        lblDate.SetBounds(63, 20, 120, 16)
        lblDate.Font = g_fFontA9
        lblTime.SetBounds(63, 45, 120, 16)
        lblTime.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Cancels the pending edit: it unlocks the category combos and key field, clears the action,
    ''' and shows the current row again or blank controls if the grid is empty.
    ''' </summary>
    Private Sub btnRollBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRollBack.Click

        cboMCateTag.Enabled = True
        cboSCateTag.Enabled = True
        m_objKey.ReadOnly = False
        m_sAction = ""
        lblStatusTag.Text = modOperation.LoadLangString("0153") & " : " & modOperation.LoadLangString("0304")
        DataGridView1.Enabled = True
        If DataGridView1.RowCount > 0 Then
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        Else
            gs_ClearControls(TabTag)
        End If

        gs_ReleaseLabelAlarm(TabTag)

        gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A header click gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then

        Else

            m_flgHandleDel = True
            m_iGridSelected = 3
            m_iCurrentRow = e.RowIndex
        End If

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        m_iGridSelected = 3
    End Sub

    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' The flag skips exactly one RowEnter and then resets, so a single programmatic row change
        ' does not redisplay the record.
        If g_flgExitRowEnter = True Then
            g_flgExitRowEnter = False
        Else
            m_iCurrentRow = e.RowIndex
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        End If

    End Sub

    Private Sub Tag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tags.KeyPress

        ' Only a to z are changed. Subtracting 32 maps ASCII 97 ('a') to 65 ('A'), and every other
        ' key passes through unchanged.
        If e.KeyChar >= "a" And e.KeyChar <= "z" Then
            e.KeyChar = Chr(Asc(e.KeyChar) - 32)
        End If

    End Sub

    Private Sub InsertAnalog(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, _
                             ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iOption As Integer)
        If m_flgPollingErr = True Then
            GoTo SETDISCONNECTED
        End If
        Select Case iOption
            Case 1
                If f_sProtocol = "RTU" Then
                    _polledData = Modbus03H_RTU(f_iStation, iStartAddr, iCount / 2, False)
                    ' The count is split across two reads. For example, iCount = 32 reads 16
                    ' registers at iStartAddr and 16 at iStartAddr + 16.
                    _polledData = _polledData & Modbus03H_RTU(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                ElseIf f_sProtocol = "ASCII" Then
                    _polledData = Modbus03H_ASCII(f_iStation, iStartAddr, iCount / 2, False)
                    _polledData = _polledData & Modbus03H_ASCII(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                End If
            Case 2
                If f_sProtocol = "RTU" Then
                    _polledData = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                ElseIf f_sProtocol = "ASCII" Then
                    _polledData = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                End If
            Case 3, 4
                _polledData = ""
                iCount = 64
                If iOption = 3 Then
                    ' The loop adds 64 before the first read. So option 3 reads blocks starting at
                    ' 596, 660, 724 and 788, and option 4 reads blocks starting at 852, 916, 980
                    ' and 1044, each as two reads of 32.
                    iStartAddr = 532
                ElseIf iOption = 4 Then
                    iStartAddr = 788
                End If
                For x As Integer = 1 To 4
                    iStartAddr = iStartAddr + 64
                    Thread.Sleep(Delay(f_iBaudRate))
                    If f_sProtocol = "RTU" Then
                        _response = Modbus03H_RTU(f_iStation, iStartAddr, iCount / 2, False)
                        If g_strErrMessage = "OK" AndAlso _response <> "" Then
                            _polledData = _polledData & _response
                            _response = Modbus03H_RTU(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                        End If
                    ElseIf f_sProtocol = "ASCII" Then
                        _response = Modbus03H_ASCII(f_iStation, iStartAddr, iCount / 2, False)
                        If g_strErrMessage = "OK" AndAlso _response <> "" Then
                            _polledData = _polledData & _response
                            _response = Modbus03H_ASCII(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                        End If
                    End If
                    If g_strErrMessage <> "OK" OrElse _response = "" Then
                        _polledData = ""
                        Exit For
                    End If
                    _polledData = _polledData & _response
                Next
        End Select
        ' A port-level disconnect leaves the method before the status update and the inserts, so
        ' nothing is written for this snapshot.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If
        If g_strErrMessage = "OK" AndAlso _polledData <> "" Then
            GoTo SKIPMAKEZERO
        End If
' Reached on any read error or empty data. Nothing in this method clears m_flgPollingErr, so every
' later call skips polling and stores zeros.
SETDISCONNECTED:
        m_flgPollingErr = True
        m_sSql = "Update Main Set Status ='Disconnected' Where Date=? And Time=? And SNum=?"
        m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
        m_Command.Parameters.AddWithValue("@Date", If(sDate, ""))
        m_Command.Parameters.AddWithValue("@Time", If(sTime, ""))
        m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        ' A failed status update is ignored, and the zero snapshot is still inserted.
        Try
            _rowsAffected = m_Command.ExecuteNonQuery()
        Catch ex As System.Exception
        End Try
        ' Zero-fill lengths: option 1 gives 256 characters (64 words of 4), option 2 gives 128 (32
        ' words), and options 3 and 4 give 1024 (four 256-character tables).
        _polledData = ""
        Select Case iOption
            Case 1
                _rowsAffected = 1 * 16 * 16
            Case 2
                _rowsAffected = 1 * 128
            Case 3, 4
                _rowsAffected = 4 * 16 * 16
        End Select
        For x As Integer = 1 To _rowsAffected
            _polledData = _polledData & "0"
        Next
SKIPMAKEZERO:
        For y As Integer = 1 To iLoopCount
            m_sInsert = ""
            ' OleDb binds "?" placeholders by position, not by name, so Date, Time and SNum must
            ' be added first to match the first three "?" of the Insert.
            m_Command = New System.Data.OleDb.OleDbCommand("", g_cnControl)
            m_Command.Parameters.AddWithValue("@Date", If(sDate, ""))
            m_Command.Parameters.AddWithValue("@Time", If(sTime, ""))
            m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
            If iOption <= 2 Then
                m_sTable = sTableName
                m_sTemp = _polledData
            ElseIf iOption = 3 Then
                m_sTable = sTableName & y
                ' Each table takes a 256-character slice. With y = 2 that is characters 257 to
                ' 512, which is 64 words.
                m_sTemp = Mid(_polledData, (y - 1) * 256 + 1, 256)
            Else
                ' Option 4 writes to tables numbered 5 and up, after the tables used by option 3.
                ' For example, y = 1 gives sTableName & 5.
                m_sTable = sTableName & (y + 4)
                m_sTemp = Mid(_polledData, (y - 1) * 256 + 1, 256)
            End If
            ' One "?" and one parameter are added per 4-character word. The last word gets no
            ' trailing comma.
            For x As Double = 1 To Len(m_sTemp) / 4
                m_sWord = Mid(m_sTemp, (x - 1) * 4 + 1, 4)
                m_Command.Parameters.AddWithValue("@Word" & x, m_sWord)
                If x = Len(m_sTemp) / 4 Then
                    m_sInsert = m_sInsert & "?"
                Else
                    m_sInsert = m_sInsert & "?,"
                End If
            Next
            m_sInsert = "Insert Into " & m_sTable & " Values(?,?,?," & m_sInsert & ")"
            m_Command.CommandText = m_sInsert
            Try
                _rowsAffected = m_Command.ExecuteNonQuery()
            Catch ex As System.Exception
                ' A failed insert only reports the table name. The loop then goes on to the next
                ' table.
                Status2.Text = "DB - " & sTableName
            End Try
        Next
    End Sub

    Private Sub GetRealTrendValue()
        Dim y As Integer
        Dim iAddr As Integer
        Dim k As Integer
        Dim s As String
        Dim sValue As String

        If m_flgMainSwitchOnOff = False Then
            Exit Sub
        End If

        y = 1
        For i As Integer = 1 To 8
            ' This is checked again before each of the 8 pens. A failed or empty read stops the
            ' loop, and the remaining labels keep their old text.
            If m_flgMainSwitchOnOff = False Then
                Exit For
            End If
            ' Pen names and indexes are 0-based, while arrSwitch and lblValRight are indexed 1 to
            ' 8.
            s = m_sPenName(i - 1)
            k = m_iPenIndex(i - 1)
            If arrSwitch(i) = True AndAlso s <> "None" Then
                Select Case s
                    Case "AI"
                        iAddr = 500
                    Case "AQ"
                        iAddr = 564
                    Case "AM"
                        iAddr = 596
                End Select
                sValue = ""
                ' The register address is the base for the pen type plus the pen index. For
                ' example, AQ with index 3 reads register 567.
                iAddr = iAddr + k
                ' This waits Delay(f_iBaudRate) before each request on the serial link.
                Thread.Sleep(Delay(f_iBaudRate))
                If m_flgPollingErr = True Then
                    Exit For
                End If
                If f_sProtocol = "RTU" Then
                    sValue = Modbus03H_RTU(f_iStation, iAddr, y, False)
                ElseIf f_sProtocol = "ASCII" Then
                    sValue = Modbus03H_ASCII(f_iStation, iAddr, y, False)
                End If
                If g_strErrMessage <> "OK" OrElse sValue = "" Then
                    Exit For
                End If
                lblValRight(i).Text = GetHexValue(sValue)
            End If
        Next
    End Sub

    Private Sub DisplayFunBlockGrid()
        Dim j As Integer
        Dim iAddrStart As Integer
        Dim sWordHex() As String
        Dim sWordShort() As String
        Dim iStartAddr As Integer
        Dim iCount As Integer
        Dim z As Integer
        Dim y As Integer
        Dim n As Integer

        If TimerMonitor.Enabled = False Then
            Exit Sub
        End If
        ' A zero option means no function block is selected, so nothing is polled.
        If m_iFunBlockOption = 0 Then
            Exit Sub
        End If

        j = 0
        iAddrStart = m_iFunBlockAddr
        ReDim sWordHex(63)
        ReDim sWordShort(3)
        _polledData = ""
        iCount = 16
        ' This covers 256 consecutive registers from m_iFunBlockAddr: four groups of 64, each read
        ' as four blocks of 16.
        For z = 1 To 4
            iStartAddr = iAddrStart
            For y = 1 To 4
                _response = ""
                If m_flgPollingErr = True Then
                    GoTo MAKEZEROVAL
                End If
                If f_sProtocol = "RTU" Then
                    _response = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                ElseIf f_sProtocol = "ASCII" Then
                    _response = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                End If
                ' Any failed read discards what was already collected. The whole buffer is
                ' replaced with 1024 zeros, and the jump leaves both loops.
                If g_strErrMessage <> "OK" OrElse _response = "" Then
                    GoTo MAKEZEROVAL
                End If
                GoTo ADDVAL
MAKEZEROVAL:
                m_flgPollingErr = True
                _polledData = ""
                For n = 1 To 1024
                    _polledData = _polledData & "0"
                Next
                GoTo SKIPADDVAL
ADDVAL:
                iStartAddr = iStartAddr + iCount
                _polledData = _polledData & _response
            Next
            iAddrStart = iAddrStart + 64
        Next
SKIPADDVAL:
        Thread.Sleep(1)
        If m_flgPollingErr = True Then
            GoTo SKIPDI
        End If
        If f_sProtocol = "RTU" Then
            _responseBuffer2 = Modbus01H_RTU(f_iStation, m_iFunBlockAddr, 256, False)
        ElseIf f_sProtocol = "ASCII" Then
            _responseBuffer2 = Modbus01H_ASCII(f_iStation, m_iFunBlockAddr, 256, False)
        End If
        If g_strErrMessage <> "OK" OrElse _responseBuffer2 = "" Then
            GoTo SKIPDI
        End If
        GoTo SKIPMAKEZERODI
SKIPDI:
        m_flgPollingErr = True
        ' The fallback string has 64 characters, used in place of the 256-coil reply.
        _responseBuffer2 = "0000000000000000000000000000000000000000000000000000000000000000"
SKIPMAKEZERODI:
        _responseBuffer2 = HexToBin(_responseBuffer2)
        _responseBuffer2 = Reverse(_responseBuffer2)
        m_iRow = -1
        For y = 1 To 64
            ' This splits the data into 64 rows of 16 characters, which is four 4-character words
            ' per grid row.
            sWordHex(y - 1) = Mid(_polledData, (y - 1) * 16 + 1, 16)
        Next
        For z = 1 To 64
            m_iRow = m_iRow + 1
            ' GridFunBlock must already hold at least 64 rows. This code sets cells and never adds
            ' rows.
            With GridFunBlock
                ' The addition is done before "&". For example, with m_iFunBlockAddr = 1024 and z
                ' = 2, the text is "41029", since each row steps 4 addresses.
                _addressText = "4" & m_iFunBlockAddr + (z - 1) * 4 + 1
                _addressTextZero = "0" & m_iFunBlockAddr + (z - 1) * 4 + 1
                ' The block number is offset by 64 per option. For example, option 2 with z = 1
                ' shows "B64".
                .Rows(m_iRow).Cells(0).Value = "B" & z - 1 + (m_iFunBlockOption - 1) * 64
                .Rows(m_iRow).Cells(1).Value = _addressText
                .Rows(m_iRow).Cells(6).Value = _addressTextZero
                For y = 1 To 4
                    sWordShort(y - 1) = Mid(sWordHex(z - 1), (y - 1) * 4 + 1, 4)
                    If cboFormat3.Text = "Hex" Then
                        .Rows(m_iRow).Cells(y + 1).Value = "0x" & sWordShort(y - 1)
                    Else
                        .Rows(m_iRow).Cells(y + 1).Value = GetHexValue(sWordShort(y - 1))
                    End If
                Next
                ' j runs on across rows, so rows take characters 1 to 256 of the coil string, four
                ' per row, in cells 7 to 10.
                For y = 7 To 10
                    j = j + 1
                    .Rows(m_iRow).Cells(y).Value = Mid(_responseBuffer2, j, 1)
                Next
            End With
        Next
    End Sub

    Private Sub InitComboBox(ByVal sTag As String)
        Dim flgLoadDatabase As Boolean
        Dim SQL As String
        Dim iIndexDB As Integer
        Dim iIndex As Integer

#Disable Warning BC42016 ' Conversion from 'String' to 'Boolean' is not allowed. Use 'CBool' if 'Option Strict' is 'Off', or use 'Val' and compare to zero if 'Option Strict' is 'On'.
        ' True only when the open database is ARController.mdb in the startup folder. In that
        ' case the serial lists restore m_sSNum; otherwise they select their first entry.
        flgLoadDatabase = IIf(f_sDatabaseFile = Application.StartupPath & "\ARController.mdb", True, False)
#Enable Warning BC42016 ' Conversion from 'String' to 'Boolean' is not allowed. Use 'CBool' if 'Option Strict' is 'Off', or use 'Val' and compare to zero if 'Option Strict' is 'On'.

        ' Stays True while the lists are being refilled and is set back to False before each
        ' return.
        m_flgInitializing = True

        If sTag = "Database" Then
            cboDBCOM.Items.Clear()
            cboDBID.Items.Clear()
            cboDBSNum.Items.Clear()
            cboDBFirmware.Items.Clear()

            ' The current g_iCOMPort is unioned in so it is listed even if no mType='1' row uses
            ' it. Union also drops the duplicate. If Main has no rows, nothing is added.
            SQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='1' Union Select " & g_iCOMPort & " From Main) Order By COM"

            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            ' "*" is inserted first, ahead of the sorted values, and is the default selection.
            cboDBCOM.Items.Add("*")

            While m_Reader.Read
                cboDBCOM.Items.Add(m_Reader("COM"))
            End While

            m_Reader.Close()

            cboDBCOM.Text = "*"

            SQL = "Select Distinct ID From Main Order By ID"
            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            cboDBID.Items.Add("*")

            While m_Reader.Read
                cboDBID.Items.Add(m_Reader("ID"))
            End While

            m_Reader.Close()

            cboDBID.Text = "*"

            SQL = "Select sNum From SerialNumber Where mType='1' Order By sNum"
            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            ' The serial list gets no "*" entry; its text starts blank.
            cboDBSNum.Text = ""

            While m_Reader.Read
                cboDBSNum.Items.Add(m_Reader("sNum"))
            End While

            m_Reader.Close()

            ' SelectedIndex is set only on an exact match. If nothing matches, m_sSNum remains
            ' as plain text with no selection.
            If flgLoadDatabase = True Then
                cboDBSNum.Text = m_sSNum
                For iIndexDB = 0 To cboDBSNum.Items.Count - 1
                    If m_sSNum = cboDBSNum.Items(iIndexDB).ToString Then
                        cboDBSNum.SelectedIndex = iIndexDB
                        Exit For
                    End If
                Next
            Else
                ' An empty serial table leaves the text blank and nothing selected.
                If cboDBSNum.Items.Count > 0 Then
                    cboDBSNum.Text = cboDBSNum.Items(0)
                    For iIndexDB = 0 To cboDBSNum.Items.Count - 1
                        If cboDBSNum.Text = cboDBSNum.Items(iIndexDB).ToString Then
                            cboDBSNum.SelectedIndex = iIndexDB
                            Exit For
                        End If
                    Next
                End If
            End If

            ' This list is limited to mType='1' firmware, while the second firmware query
            ' further down lists every version.
            SQL = "Select Version From Firmware Where mType='1' Order By Version"
            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            cboDBFirmware.Items.Add("*")

            While m_Reader.Read
                cboDBFirmware.Items.Add(m_Reader("Version"))
            End While

            m_Reader.Close()

            cboDBFirmware.Text = "*"

            m_flgInitializing = False
            If sTag <> "Both" Then Exit Sub
        End If

        ' This half runs for every tag except "Database", because that branch always exits at
        ' its end.
        cboCOM.Items.Clear()
        cboID.Items.Clear()
        cboSNum.Items.Clear()
        cboFirmware.Items.Clear()

        SQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='1' Union Select " & g_iCOMPort & " From Main) Order By COM"

        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboCOM.Items.Add("*")

        While m_Reader.Read
            cboCOM.Items.Add(m_Reader("COM"))
        End While

        m_Reader.Close()

        cboCOM.Text = "*"

        SQL = "Select Distinct ID From Main Order By ID"
        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboID.Items.Add("*")

        While m_Reader.Read
            cboID.Items.Add(m_Reader("ID"))
        End While

        m_Reader.Close()

        cboID.Text = "*"

        SQL = "Select sNum From SerialNumber Where mType='1' Order By sNum"
        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboSNum.Text = ""

        While m_Reader.Read
            cboSNum.Items.Add(m_Reader("sNum"))
        End While

        m_Reader.Close()

        If flgLoadDatabase = True Then
            cboSNum.Text = m_sSNum
            For iIndex = 0 To cboSNum.Items.Count - 1
                If m_sSNum = cboSNum.Items(iIndex).ToString Then
                    cboSNum.SelectedIndex = iIndex
                    Exit For
                End If
            Next
        Else
            If cboSNum.Items.Count > 0 Then
                cboSNum.Text = cboSNum.Items(0)
                For iIndex = 0 To cboSNum.Items.Count - 1
                    If cboSNum.Text = cboSNum.Items(iIndex).ToString Then
                        cboSNum.SelectedIndex = iIndex
                        Exit For
                    End If
                Next
            End If
        End If

        SQL = "Select Version From Firmware Order By Version"
        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboFirmware.Items.Add("*")

        While m_Reader.Read
            cboFirmware.Items.Add(m_Reader("Version"))
        End While

        m_Reader.Close()

        cboFirmware.Text = "*"


        m_flgInitializing = False
    End Sub

    Private Sub cboDisplayAFlag_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayAFlag.KeyPress
        ' Replacing the character with Chr(0) drops it, so the text can only change by choosing an
        ' item.
        e.KeyChar = Chr(0)                  ' suppress character
    End Sub

    Private Sub cboDisplayAFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisplayAFlag.TextChanged
        If m_flgInitializing = True Then Exit Sub
        ' The flag is only set here; the analog display reads it elsewhere.
        f_flgAnalogRefresh = True
    End Sub

    Private Sub cboSCateAFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateAFlag.TextChanged
        ' This runs only while the counter is 0 or 1. Clicking or a key press sets it to 1, and
        ' HandleSCateAFlagTextChanged raises it to 2, so later Text changes made in code are
        ' ignored until the next user action.
        If m_iAFlagCalledCount > 1 Then Exit Sub
        HandleSCateAFlagTextChanged()
        f_flgAnalogRefresh = True
    End Sub

    Private Sub HandleSCateAFlagTextChanged()

        Dim iCategory As Integer

        For iCategory = 0 To UBound(m_arrCateSub)
            If m_arrCateSub(iCategory).sMainID = m_sAFlagMainID AndAlso cboSCateAFlag.Text = m_arrCateSub(iCategory).sDesc Then
                m_sAFlagSubID = m_arrCateSub(iCategory).sSubID
            End If
        Next

        m_iAFlagCalledCount = m_iAFlagCalledCount + 1
        
    End Sub

    Private Sub HandleMCateCateAllTags()
        Dim iCategory As Integer

        cboMCateAllTags.Items.Clear()

        For iCategory = 0 To UBound(m_arrCateMain)
            cboMCateAllTags.Items.Add(m_arrCateMain(iCategory).sMDesc)
        Next

        ' This assumes at least one main category. Setting Text raises
        ' cboMCateAllTags_TextChanged.
        cboMCateAllTags.Text = m_arrCateMain(0).sMDesc

    End Sub

    Private Sub cboMCateAllTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateAllTags.Click
        m_iCateAllTagsCalledCount = 1
    End Sub

    Private Sub cboMCateAllTags_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateAllTags.KeyDown
        m_iCateAllTagsCalledCount = 1
        ' Delete does not raise KeyPress, so it is blocked here. This keeps the list locked to its
        ' items.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboMCateAllTags_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateAllTags.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keypress inputs
    End Sub

    Private Sub cboMCateAllTags_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateAllTags.TextChanged
        ' Click and KeyDown set the counter to 1. The sub handler raises it to 2 after its first
        ' run, so the cascade below happens once per user action. A value of 10 blocks it until
        ' the next click or key.
        If m_iCateAllTagsCalledCount > 1 Then Exit Sub
        ' With no sub categories loaded, the sub list is cleared and "--" is used as the sub ID.
        ' The counter is set to 10 so clearing the text cannot start the sub handler.
        If m_arrCateSub Is Nothing = False Then
            HandleMCateCateAllTagsTextChanged()
        Else
            m_iCateAllTagsCalledCount = 10                  ' using 10 to ensure nothing can activate the handle routine
            cboSCateAllTags.Items.Clear()
            cboSCateAllTags.Text = ""
            m_sCateAllTagsSubID = "--"
        End If
    End Sub

    Private Sub HandleMCateCateAllTagsTextChanged()

        Dim iMCateIndex As Integer
        Dim iSCateIndex As Integer
        Dim iCounter As Integer
        Dim iFirstFew As Integer = -1
        Dim iSCateIndexMatches As Integer = 0
        cboSCateAllTags.Items.Clear()

        ' first find which main category the user has selected
        For iMCateIndex = 0 To UBound(m_arrCateMain)
            If cboMCateAllTags.Text = m_arrCateMain(iMCateIndex).sMDesc Then        ' found the user's selected category
                m_sCateAllTagsMainID = m_arrCateMain(iMCateIndex).sMainID           ' store the ID of category
                Exit For
            End If
        Next

        ' then populate the sub categories with this selected main category
        For iSCateIndex = 0 To UBound(m_arrCateSub)
            ' After the Exit For above, iMCateIndex keeps the matching main index. The combo text
            ' must match a main category, or this index is one past the end of the array.
            If m_arrCateMain(iMCateIndex).sMainID = m_arrCateSub(iSCateIndex).sMainID Then
                ' The outer loop only checks that at least one sub exists. This inner pass lists
                ' all of them from index 0. For example, sub main IDs "A","B","A" with main "A"
                ' selected add subs 0 and 2, give iFirstFew = 0 and 2 matches.
                For iCounter = 0 To UBound(m_arrCateSub)
                    If m_arrCateMain(iMCateIndex).sMainID = m_arrCateSub(iCounter).sMainID Then
                        If iFirstFew = -1 Then iFirstFew = iCounter
                        cboSCateAllTags.Items.Add(m_arrCateSub(iCounter).sDesc)
                        iSCateIndexMatches = iSCateIndexMatches + 1
                    End If
                Next
                ' Setting Text raises cbosCateAllTags_TextChanged. While the counter is still 1,
                ' this resolves the sub ID and refreshes the grids, so a main-category change ends
                ' in one grid refresh.
                cboSCateAllTags.Text = m_arrCateSub(iFirstFew).sDesc
                m_sCateAllTagsSubID = m_arrCateSub(iFirstFew).sSubID
                Exit For                                                    ' don't need to know how many thereafter
            End If
        Next

        ' this is executed only when the sub categories is empty and a new category was selected by the user
        If iSCateIndexMatches = 0 Then
            m_iCateAllTagsCalledCount = 10                      ' using 10 to ensure nothing can activate the handle routine
            cboSCateAllTags.Text = ""
            m_sCateAllTagsSubID = ""
            GridTagDI.RowCount = 0
            GridTagDQ.RowCount = 0
            GridTagDFlag.RowCount = 0
            GridTagAI.RowCount = 0
            GridTagAQ.RowCount = 0
            GridTagAFlag.RowCount = 0
        End If

    End Sub

    Private Sub cbosCateAllTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateAllTags.Click
        m_iCateAllTagsCalledCount = 1
    End Sub

    Private Sub cbosCateAllTags_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateAllTags.KeyDown
        m_iCateAllTagsCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cbosCateAllTags_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateAllTags.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keypress inputs
    End Sub

    Private Sub cbosCateAllTags_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateAllTags.TextChanged
        If m_iCateAllTagsCalledCount > 1 Then Exit Sub
        HandleSCateCateAllTagsTextChanged()

        RefreshGridAllTags()
    End Sub

    Private Sub HandleSCateCateAllTagsTextChanged()

        Dim iCategory As Integer

        For iCategory = 0 To UBound(m_arrCateSub)
            ' The loop does not stop at a match, so with duplicate descriptions under one main the
            ' last one wins. With no match, the previous sub ID is kept.
            If m_arrCateSub(iCategory).sMainID = m_sCateAllTagsMainID AndAlso cboSCateAllTags.Text = m_arrCateSub(iCategory).sDesc Then
                m_sCateAllTagsSubID = m_arrCateSub(iCategory).sSubID
            End If
        Next

        ' The increment happens after the first run. Further Text changes then stay blocked until
        ' a click or key resets the counter to 1.
        m_iCateAllTagsCalledCount = m_iCateAllTagsCalledCount + 1

    End Sub

    Private Sub RefreshGridAllTags()
        Dim iTagCounter As Integer

        ' start by clearing the grids
        GridTagDI.RowCount = 0
        GridTagDQ.RowCount = 0
        GridTagDFlag.RowCount = 0
        GridTagAI.RowCount = 0
        GridTagAQ.RowCount = 0
        GridTagAFlag.RowCount = 0

        With GridTagDI
            ' UBound needs each tag array to be allocated before a refresh. Tags are matched by
            ' linear scan, in array order.
            For iTagCounter = 0 To UBound(f_arrTagDI)
                ' The tag's Category key is the main ID joined to the sub ID. For example, main
                ' "2" and sub "5" match Category "25". A sub ID of "" matches on the main ID
                ' alone.
                If f_arrTagDI(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    ' Raising RowCount by one appends an empty row. Only columns 0, 2 and 3 are
                    ' filled here, so column 1 stays blank.
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDI(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDI(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDI(iTagCounter).Index
                End If
            Next
            ' Rows are re-sorted on column 3, the tag Index, so the display order does not depend
            ' on the order of the array.
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagDQ
            For iTagCounter = 0 To UBound(f_arrTagDQ)
                If f_arrTagDQ(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDQ(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDQ(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDQ(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagDFlag
            For iTagCounter = 0 To UBound(f_arrTagDFlag)
                If f_arrTagDFlag(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagDFlag(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagDFlag(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagDFlag(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAI
            For iTagCounter = 0 To UBound(f_arrTagAI)
                If f_arrTagAI(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAI(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAI(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAI(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAQ
            For iTagCounter = 0 To UBound(f_arrTagAQ)
                If f_arrTagAQ(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAQ(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAQ(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAQ(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        With GridTagAFlag
            For iTagCounter = 0 To UBound(f_arrTagAFlag)
                If f_arrTagAFlag(iTagCounter).Category = m_sCateAllTagsMainID & m_sCateAllTagsSubID Then
                    .RowCount = .RowCount + 1
                    .Rows(.RowCount - 1).Cells(0).Value = f_arrTagAFlag(iTagCounter).Tags
                    .Rows(.RowCount - 1).Cells(2).Value = f_arrTagAFlag(iTagCounter).sAlias
                    .Rows(.RowCount - 1).Cells(3).Value = f_arrTagAFlag(iTagCounter).Index
                End If
            Next
            .Sort(.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        End With

        ' The pending-refresh flag is cleared only after all six grids have been rebuilt.
        m_flgRefreshGridAllTags = False

    End Sub

    Private Sub HandleMCateDB()
        Dim iCategory As Integer

        cboMCateDB.Items.Clear()

        ' Add the "All" to the combobox, index is 0
        cboMCateDB.Items.Add("All")

        ' follow it up by the rest of the main categories
        If Not (m_arrDBCateMain Is Nothing) Then
            For iCategory = 0 To UBound(m_arrDBCateMain)
                cboMCateDB.Items.Add(m_arrDBCateMain(iCategory).sMDesc)
            Next
        End If

        cboMCateDB.Text = "All"

    End Sub

    Private Sub cboMCateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateDB.Click
        m_iDBCalledCount = 1
    End Sub

    Private Sub cboMCateDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMCateDB.KeyDown
        m_iDBCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True

    End Sub

    Private Sub cboMCateDB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMCateDB.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keystrokes
    End Sub

    Private Sub cboMCateDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMCateDB.TextChanged
        ' Control setup during initialization changes Text, and that must not change category IDs
        ' or set refresh flags.
        If m_flgInitializing = True Then Exit Sub
        If m_iDBCalledCount > 1 Then Exit Sub
        If m_arrDBCateSub Is Nothing = False Then
            HandleMCateDBTextChanged()
        Else
            m_iDBCalledCount = 10                  ' using a big number to ensure nothing activates the handle routine at this stage
            cboSCateDB.Items.Clear()
            cboSCateDB.Text = ""
            m_sDBSubID = "--"
        End If
    End Sub

    Private Sub HandleMCateDBTextChanged()
        Dim iMCateIndex As Integer
        Dim iSCateIndex As Integer
        Dim iCounter As Integer
        Dim iFirstFew As Integer = -1
        Dim iSCateIndexMatches As Integer = 0
        cboSCateDB.Items.Clear()

        ' "All" has no sub categories. The display combo shows m_sTag and is locked, and
        ' m_sDBMainID and m_sDBSubID keep their last values.
        If cboMCateDB.Text = "All" Then
            cboSCateDB.Text = ""
            cboDisplayDB.Text = m_sTag
            cboDisplayDB.Enabled = False
            Exit Sub

        Else
            cboDisplayDB.Enabled = True
        End If

        ' first find which main category the user has selected
        For iMCateIndex = 0 To UBound(m_arrDBCateMain)
            If cboMCateDB.Text = m_arrDBCateMain(iMCateIndex).sMDesc Then
                m_sDBMainID = m_arrDBCateMain(iMCateIndex).sMainID
                Exit For
            End If
        Next

        ' then populate the sub categories with this selected main category
        For iSCateIndex = 0 To UBound(m_arrDBCateSub)
            ' As in the AllTags version, the selected text must match a DB main category, or
            ' iMCateIndex is past the end here.
            If m_arrDBCateMain(iMCateIndex).sMainID = m_arrDBCateSub(iSCateIndex).sMainID Then
                For iCounter = 0 To UBound(m_arrDBCateSub)
                    If m_arrDBCateMain(iMCateIndex).sMainID = m_arrDBCateSub(iCounter).sMainID Then
                        If iFirstFew = -1 Then iFirstFew = iCounter
                        cboSCateDB.Items.Add(m_arrDBCateSub(iCounter).sDesc)
                        iSCateIndexMatches = iSCateIndexMatches + 1
                    End If
                Next
                cboSCateDB.Text = m_arrDBCateSub(iFirstFew).sDesc
                m_sDBSubID = m_arrDBCateSub(iFirstFew).sSubID
                Exit For                                                    ' don't need to know how many thereafter
            End If
        Next

        ' this is executed only when the sub categories is empty and a new category was selected by the user
        If iSCateIndexMatches = 0 Then
            ' No sub category exists for this main category. The counter is set to 10 so clearing
            ' the sub text does not run HandleSCateDBTextChanged.
            m_iDBCalledCount = 10                   ' using a big number to ensure nothing activates the handle routine at this stage
            cboSCateDB.Text = ""
            m_sDBSubID = ""
            If m_isLoading = True Then Exit Sub
            f_flgDigitalRefresh = True
        End If
    End Sub

    Private Sub cboSCateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateDB.Click
        m_iDBCalledCount = 1
    End Sub

    Private Sub cboSCateDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSCateDB.KeyDown
        m_iDBCalledCount = 1
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboSCateDB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSCateDB.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keystrokes
    End Sub

    Private Sub cboDisplayDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDisplayDB.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDisplayDB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDisplayDB.KeyPress
        e.KeyChar = Chr(0)              ' suppress all keystrokes
    End Sub

    Private Sub cboDisplayDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisplayDB.TextChanged
        If m_flgInitializing = True Then Exit Sub
        f_flgDigitalRefresh = True
    End Sub

    Private Sub cboSCateDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCateDB.TextChanged
        If m_flgInitializing = True Then Exit Sub
        If m_iDBCalledCount > 1 Then Exit Sub
        HandleSCateDBTextChanged()
        ' Setting the flag after the sub ID is resolved means the digital refresh sees the new ID.
        f_flgDigitalRefresh = True
    End Sub

    Private Sub HandleSCateDBTextChanged()

        Dim iCategory As Integer

        For iCategory = 0 To UBound(m_arrDBCateSub)
            If m_arrDBCateSub(iCategory).sMainID = m_sDBMainID AndAlso cboSCateDB.Text = m_arrDBCateSub(iCategory).sDesc Then
                m_sDBSubID = m_arrDBCateSub(iCategory).sSubID
            End If
        Next

        m_iDBCalledCount = m_iDBCalledCount + 1

    End Sub

    Private Sub cmdTagInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo1.Click
        ' The buttons map to lblDataRight indices 1 to 8, so element 0 is never read here.
        TagInfo(lblDataRight(1).Text)
    End Sub

    Private Sub cmdTagInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo2.Click
        TagInfo(lblDataRight(2).Text)
    End Sub

    Private Sub cmdTagInfo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo3.Click
        TagInfo(lblDataRight(3).Text)
    End Sub

    Private Sub cmdTagInfo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo4.Click
        TagInfo(lblDataRight(4).Text)
    End Sub

    Private Sub cmdTagInfo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo5.Click
        TagInfo(lblDataRight(5).Text)
    End Sub

    Private Sub cmdTagInfo6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo6.Click
        TagInfo(lblDataRight(6).Text)
    End Sub

    Private Sub cmdTagInfo7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo7.Click
        TagInfo(lblDataRight(7).Text)
    End Sub

    Private Sub cmdTagInfo8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagInfo8.Click
        TagInfo(lblDataRight(8).Text)
    End Sub

    Private Sub TagInfo(ByVal sTag As String)
        ' An empty or "None" label has no tag to show, so a message is shown and the dialog is not
        ' opened.
        If sTag = "" OrElse sTag = "None" Then
            MsgBox(LoadLangString("0285") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
        ' The serial number and tag are set before ShowDialog so the modal dialog has them when it
        ' opens.
        frmTagInformation.f_sFormName = Me.Name
        frmTagInformation.f_strNum = m_sSNum
        frmTagInformation.f_strTag = sTag
        frmTagInformation.ShowDialog()
    End Sub

    Private Sub btnQuery1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery1.Click
        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainKey, btnCommit1, btnRollBack1, m_sMainAction, "Query", m_sMainStatus, "Query", GridCategoryMain)
        grpSubClass.Enabled = False
        m_iGridSelected = 1
    End Sub

    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click
        Dim strSQL As String
        Dim cmdTemp As OleDbCommand
        Dim drMain As OleDbDataReader
        Dim strMainID As String = ""
        Dim iIdxTerm As Integer = 1
        Dim flgIsDigit As Boolean = True

        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainKey, btnCommit1, btnRollBack1, m_sMainAction, "Add", m_sMainStatus, "Add", GridCategoryMain)
        grpSubClass.Enabled = False
        m_iGridSelected = 1

        'Find the first free # of main class and assign it as default value
        strSQL = "Select MainID From " & m_sMainTableName & " Where SNum=? Order By MainID"
        cmdTemp = New OleDbCommand(strSQL, g_cnControl)
        cmdTemp.Parameters.AddWithValue("SNum", If(m_sSNum, ""))
        drMain = cmdTemp.ExecuteReader
        If drMain.HasRows Then
            Do While drMain.Read
                strMainID = drMain("MainID").ToString
                If Val(strMainID) > iIdxTerm Then
                    strMainID = CStr(Val(strMainID) - 1)
                    flgIsDigit = False
                    Exit Do
                End If
                iIdxTerm = iIdxTerm + 1
            Loop
            If flgIsDigit Then strMainID = CStr(Val(strMainID) + 1)
        Else
            strMainID = CStr(1)
        End If
        drMain.Close()
        MainID.Text = Strings.Right("000" & strMainID, 4)

        MainID.ReadOnly = True
        MDesc.Focus()
    End Sub

    Private Sub btnUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate1.Click
        If GridCategoryMain.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        If m_objMainKey.Text = "" Then
            Exit Sub
        End If
        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainUpdateFocus, btnCommit1, btnRollBack1, m_sMainAction, "Update", m_sMainStatus, "Update", GridCategoryMain)
        m_objMainKey.ReadOnly = True
        grpSubClass.Enabled = False
        m_iGridSelected = 1
        MDesc.Focus()
    End Sub

    ''' <summary>
    ''' Captions and fonts of the Tag Configuration tab (categories and tags).
    ''' </summary>
    Private Sub SetLayoutTagConfiguration()
        SSTabTagName.Font = g_fFontT9
        grpMainClass.Text = " " & LoadLangString("0211") & " "
        grpMainClass.Font = g_fFontA9
        grpSubClass.Text = " " & LoadLangString("0217") & " "
        grpSubClass.Font = g_fFontA9
        lblMainID.Text = LoadLangString("0213")
        lblSubID.Text = LoadLangString("0218")
        lblNotes.Text = LoadLangString("0214")
        lblNotes1.Text = "1. " & LoadLangString("0111")
        lblNotes2.Text = "2. " & LoadLangString("0101")
        lblNotes3.Text = "3. " & LoadLangString("0102")

        lblMCateTag.Text = LoadLangString("0211")
        lblMCateTag.Font = g_fFontA9
        lblSCateTag.Text = LoadLangString("0217")
        lblSCateTag.Font = g_fFontA9
        lblCategory.Text = LoadLangString("0210")
        lblCategory.Font = g_fFontA9
        lblTag.Text = LoadLangString("0220")
        lblTag.Font = g_fFontA9
        lblAlias.Text = LoadLangString("0221")
        lblAlias.Font = g_fFontA9

        ToolTip1.SetToolTip(btnFirst, LoadLangString("0223"))
        ToolTip1.SetToolTip(btnPrevious, LoadLangString("0224"))
        ToolTip1.SetToolTip(btnNext, LoadLangString("0225"))
        ToolTip1.SetToolTip(btnLast, LoadLangString("0226"))
    End Sub

    Private Sub btnFirst1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst1.Click
        If m_iMainRowCount = 0 Then Exit Sub
        m_iMainCurrentRow = 0
        gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        GridCategoryMain.FirstDisplayedScrollingRowIndex = 0
    End Sub

    Private Sub btnPrevious1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious1.Click
        If m_iMainRowCount = 0 OrElse m_iMainCurrentRow = 0 Then Exit Sub
        m_iMainCurrentRow -= 1
        gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        If m_iMainCurrentRow < GridCategoryMain.FirstDisplayedScrollingRowIndex Then
            GridCategoryMain.FirstDisplayedScrollingRowIndex -= 1
        End If
    End Sub

    Private Sub btnNext1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext1.Click
        If m_iMainRowCount = 0 OrElse m_iMainCurrentRow = m_iMainRowCount - 1 Then Exit Sub
        m_iMainCurrentRow += 1
        gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        If m_iMainCurrentRow > GridCategoryMain.DisplayedRowCount(True) + GridCategoryMain.FirstDisplayedScrollingRowIndex - 1 Then
            GridCategoryMain.FirstDisplayedScrollingRowIndex += 1
        End If
    End Sub

    Private Sub btnLast1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast1.Click
        If m_iMainRowCount = 0 Then Exit Sub
        m_iMainCurrentRow = m_iMainRowCount - 1
        gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        GridCategoryMain.FirstDisplayedScrollingRowIndex = GridCategoryMain.Rows.Count - 1
    End Sub

    ''' <summary>
    ''' Thread-pool entry for the Excel export (cmdExcel).
    ''' </summary>
    Private Sub ExportToExcelClicked(ByVal state As Object)
        ExportToExcel()
    End Sub

End Class
