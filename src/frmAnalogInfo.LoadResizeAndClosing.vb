' Drives the analog module's info window: loading fills defaults, registers the device in the
' lookup tables and starts the timers, resizing re-lays out the form, and closing cleans up.
' InsertIntoDB writes one row of current readings into Main, at most once per interval. On load,
' the serial number is taken from a Modbus read and the firmware version from AnalogIoForm. Both
' are added to the SerialNumber and Firmware tables, and ten TrendRealTime pen rows are seeded for
' a new serial number. Closing confirms pending logging, points the shared g_cnAnalog connection
' back at ARAnalog.mdb, and deletes serial and firmware rows that no Main record uses.
' m_flgLoaded, set at the end of loading, keeps Resize from running early.
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    Private Sub InsertIntoDB(ByVal sDate As String, ByVal sTime As String)
        Dim lngNow As Long

        If m_flgWriteToDB = False Then Exit Sub

        ' When m_flgResetWriting is set the interval check is skipped, so the first write after a
        ' reset happens at once.
        If m_flgResetWriting = False Then
            ' Ticks are 100-nanosecond units, so dividing by 10000 gives milliseconds and the next
            ' line's division by 1000 gives seconds; each result is rounded when stored in the
            ' Long.
            lngNow = Now.Ticks / 10000
            lngNow = lngNow / 1000

            ' Example: with m_iIntervalSecond = 10 and the last write at second 1000, a call at
            ' second 1007 gives 7 and returns without writing, while a call at 1010 writes.
            If (lngNow - m_lngLastWrite) < m_iIntervalSecond Then
                Exit Sub
            End If
        End If

        ' OleDb placeholders are positional and the insert names no columns, so the 23 values
        ' below must stay in the same order as Main's columns.
        m_sSql = "Insert Into Main Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        m_Command = New OleDb.OleDbCommand(m_sSql, g_cnAnalog)
        ' Baud rate and settings are joined into one value with a comma, e.g. baud 9600 and
        ' settings "x" become "9600,x".
        For Each oValue As Object In New Object() {sDate, sTime, CStr(g_iCOMPort), m_sFirmware, m_sSNum, _
            CStr(f_iStation), f_sModuleType, m_sConnect, f_iBaudRate & "," & f_sSettings, f_sProtocol, _
            m_iInterTemp, m_iHistMinTemp, m_iHistMaxTemp, m_iAQ0, m_iAQ1, m_iAI0, m_iAI1, m_iAI2, m_iAI3, _
            m_iAI4, m_iAI5, m_iAI6, m_iAI7}
            ' Any value that is Nothing is stored as an empty string.
            m_Command.Parameters.AddWithValue("?", If(oValue, ""))
        Next

        Try
            ' The time stamp is taken before the insert runs, so a failed insert still starts a
            ' new interval.
            m_lngLastWrite = Now.Ticks / 10000
            m_lngLastWrite = m_lngLastWrite / 1000
            m_flgResetWriting = False
            m_flgWriting = True
            m_iRet = m_Command.ExecuteNonQuery
        Catch exDB As Exception
            ' A failed insert is reported in a message box and the status bar, and is not
            ' rethrown.
            MsgBox(exDB.Message)
            Status2.Text = "DB - " & LoadLangString("0261")
        End Try

    End Sub

    Private Sub frmAnalogInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If m_flgExitKeyDown = True Then
            Exit Sub
        End If

    End Sub

    Private Sub frmAnalogInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim sCommand As String = ""
        Dim sSNum1, sSNum2, sSNum3, sSNum4, sSNum5, sSNum6 As String
        Dim sSQL As String
        Dim Ex, ExIV As Exception
        Dim iI As Integer
        Dim ExSC As Exception
        Dim iPen As Integer
        Dim sPenName, sPen As String
        Dim rsSC As OleDbCommand
        Dim rsIV As OleDbCommand
        Dim rsDS As OleDbDataReader
        Dim iRet As Integer

        ' Any protocol other than "RTU" or "ASCII" leaves sCommand empty, so the serial number
        ' becomes an empty string.
        If f_sProtocol = "RTU" Then
            sCommand = Modbus03H_RTU(f_iStation, 216, 6, False)
        ElseIf f_sProtocol = "ASCII" Then
            sCommand = Modbus03H_ASCII(f_iStation, 216, 6, False)
        End If

        ' The serial number is the first 24 characters of that string, taken as six 4-character
        ' groups; Mid returns shorter or empty pieces on a shorter string, without an error.
        sSNum1 = Mid(sCommand, 1, 4)
        sSNum2 = Mid(sCommand, 5, 4)
        sSNum3 = Mid(sCommand, 9, 4)
        sSNum4 = Mid(sCommand, 13, 4)
        sSNum5 = Mid(sCommand, 17, 4)
        sSNum6 = Mid(sCommand, 21, 4)

        m_sSNum = sSNum1 & sSNum2 & sSNum3 & sSNum4 & sSNum5 & sSNum6
        lblSerialNumber.Text = m_sSNum

        ' These offsets match those in frmAnalogInfo_Resize; change both together.
        SSTabMain.Height = ClientSize.Height - 35
        SSTabMain.Width = ClientSize.Width - 15

        SSTabMain.Font = g_fFontA9
        SSTabController.Height = SSTabMain.Height - 43
        SSTabController.Width = SSTabMain.Width - 25
        SSTabController.Font = g_fFontA9

        m_sYear = Now.Year
        m_sMonth = Now.Month
        ' Single-digit values get a leading zero, e.g. 7 becomes "07"; the same padding is used
        ' for the month and day combos below.
        m_sMonth = IIf(Len(m_sMonth) = 2, m_sMonth, "0" & m_sMonth)
        m_sDay = Now.Day
        m_sDay = IIf(Len(m_sDay) = 2, m_sDay, "0" & m_sDay)

        StatusPolling.Image = Nothing
        StatusMessage.Font = g_fFontA9

        ProgressBar1.Size = New System.Drawing.Size(200, 22)
        ProgressBar1.Visible = False
        StatusStrip1.Size = New System.Drawing.Size(200, 17)
        StatusPolling.Size = New System.Drawing.Size(200, 17)
        SSTabController.Font = g_fFontA9
        StatusPolling.Font = g_fFontA9

        Dim iYear As Integer = Year(Now)
        cboDBYearFrom.Items.Clear()
        cboDBYearTo.Items.Clear()
        cboYearFrom.Items.Clear()
        cboYearTo.Items.Clear()

        ' Each year combo gets eleven entries: the current year and the ten before it.
        For iI = iYear - 10 To iYear
            cboDBYearFrom.Items.Add((iI))
            cboDBYearTo.Items.Add((iI))
            cboYearFrom.Items.Add((iI))
            cboYearTo.Items.Add((iI))
        Next

        cboDBYearFrom.Text = iYear
        cboDBYearTo.Text = iYear
        cboYearFrom.Text = iYear
        cboYearTo.Text = iYear

        Dim sMonth As String

        sMonth = Month(Now)
        sMonth = IIf(Len(sMonth) = 2, sMonth, "0" & sMonth)
        cboDBMonthFrom.Text = sMonth
        cboDBMonthTo.Text = sMonth
        cboMonthFrom.Text = sMonth
        cboMonthTo.Text = sMonth

        Dim sDay As String

        sDay = DateAndTime.Day(Now)
        sDay = IIf(Len(sDay) = 2, sDay, "0" & sDay)
        cboDBDayFrom.Text = sDay
        cboDBDayTo.Text = sDay
        cboDayFrom.Text = sDay
        cboDayTo.Text = sDay
        ' The default time range covers the whole current day, 00:00 to 23:59.
        cboDBHourFrom.Text = "00"
        cboDBMinFrom.Text = "00"
        cboDBHourTo.Text = "23"
        cboDBMinTo.Text = "59"

        cboHourFrom.Text = "00"
        cboMinFrom.Text = "00"
        cboHourTo.Text = "23"
        cboMinTo.Text = "59"
        cboDBStatus.Text = "*"
        cboStatus.Text = "*"
        cboDBSettings.Text = "*"
        cboSettings.Text = "*"
        cboDBProtocol.Text = "*"
        cboProtocol.Text = "*"

        Text = "Database - " & f_sDatabaseFile
        m_sLastDBFile = f_sDatabaseFile

        m_flgInitializing = False
        m_flgTabControllerLoaded = False
        m_flgTabDatabaseLoaded = False
        m_flgTabHistTrendLoaded = False
        m_flgTabRTTrendLoaded = False

        OpenCategoryFile.InitialDirectory = Application.StartupPath

        ' The same four layout routines run again from frmAnalogInfo_Resize.
        SetSystemInfo()
        SetDigital()
        SetAnalog()
        SetOtherValues()

        ' Only module type "1011" hides the tenth pen group; "1010" and any other type keep it
        ' visible.
        If f_sModuleType = "1010" Then
        ElseIf f_sModuleType = "1011" Then
            grpPen10.Visible = False
        End If

        m_flgAI7 = chkAI7.Checked

        '=== For SerialNumer table, insert new one if it's needed. ============================================================================
        lblSerialNumber.Text = m_sSNum
        ' Adds the serial number to SerialNumber only if it is absent, and an insert error is
        ' ignored. frmAnalogInfo_FormClosing deletes it again if no Main row uses it.
        sSQL = "Select * From SerialNumber Where SNum=?"
        rsIV = New OleDbCommand(sSQL, g_cnAnalog)
        rsIV.Parameters.AddWithValue("?", m_sSNum)
        rsDS = rsIV.ExecuteReader
        If rsDS.HasRows = False Then
            sSQL = "Insert Into SerialNumber Values (?)"
            rsIV = New OleDbCommand(sSQL, g_cnAnalog)
            rsIV.Parameters.AddWithValue("?", m_sSNum)
            Try
                iRet = rsIV.ExecuteNonQuery
            Catch Ex
            End Try
        End If
        rsDS.Close()


        '=== For Firmware table, insert new one if it's needed. ===============================================================================
        m_sFirmware = AnalogIoForm.txtVer.Text
        lblFirmware.Text = m_sFirmware
        ' Same pattern for the firmware version: add it to Firmware only if it is missing.
        sSQL = "Select * From Firmware Where version=?"
        rsIV = New OleDbCommand(sSQL, g_cnAnalog)
        rsIV.Parameters.AddWithValue("?", m_sFirmware)
        rsDS = rsIV.ExecuteReader
        If rsDS.HasRows = False Then
            sSQL = "Insert Into Firmware Values (?)"
            rsIV = New OleDbCommand(sSQL, g_cnAnalog)
            rsIV.Parameters.AddWithValue("?", m_sFirmware)
            Try
                iRet = rsIV.ExecuteNonQuery
            Catch ExIV
            End Try
        End If
        rsDS.Close()

        '=== For RealTimeTrend table, insert new one if it's needed. ==========================================================================
        sSQL = "Select SNum From TrendRealTime Where SNum=?"
        ' Pen rows are added only when this serial number has no TrendRealTime row yet, so
        ' existing rows are left unchanged.
        rsIV = New OleDbCommand(sSQL, g_cnAnalog)
        rsIV.Parameters.AddWithValue("?", m_sSNum)
        rsDS = rsIV.ExecuteReader

        ' Seeds ten pens for a new serial number: Pen01 is AQ0, Pen02 is AQ1, and Pen03 to Pen10
        ' are AI0 to AI7. For example, iPen = 5 gives "Pen05" and "AI2". The last three columns
        ' are always 100, 100 and 0.
        If rsDS.HasRows = False Then
            ' No transaction wraps the ten inserts. If one fails, earlier pens stay, and a later
            ' load finds rows and will not add the missing ones. This Sub also returns before the
            ' timers start and before m_flgLoaded is set, so Resize stays inert.
            Try
                For iPen = 1 To 10
                    If iPen = 1 Then
                        sPen = "AQ0"
                    ElseIf iPen = 2 Then
                        sPen = "AQ1"
                    Else
                        sPen = "AI" & (iPen - 3)
                    End If

                    If iPen < 10 Then
                        sPenName = "Pen" & "0" & iPen
                    Else
                        sPenName = "Pen" & iPen
                    End If

                    ' Only the first three values are parameters; the last three columns are fixed
                    ' literals in the SQL text.
                    sSQL = "Insert Into TrendRealTime Values(?,?,?," & 100 & "," & 100 & "," & 0 & ")"
                    rsSC = New OleDbCommand(sSQL, g_cnAnalog)
                    rsSC.Parameters.AddWithValue("?", m_sSNum)
                    rsSC.Parameters.AddWithValue("?", sPenName)
                    rsSC.Parameters.AddWithValue("?", sPen)
                    iRet = rsSC.ExecuteNonQuery

                Next
            Catch ExSC
                MsgBox(ExSC.Message)
                rsDS.Close()
                Exit Sub
            End Try

        End If
        rsDS.Close()

        TimerMonitor.Enabled = True
        TimerDisplay.Enabled = True

        ' Set last so that resize events raised while loading do nothing.
        m_flgLoaded = True

    End Sub

    Private Sub frmAnalogInfo_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        If m_flgLoaded = False Then
            Exit Sub
        End If

        ' Same offsets as in frmAnalogInfo_Load.
        SSTabMain.Height = ClientSize.Height - 35
        SSTabMain.Width = ClientSize.Width - 15
        SSTabController.Height = SSTabMain.Height - 43
        SSTabController.Width = SSTabMain.Width - 25

        SetSystemInfo()
        SetDigital()
        SetAnalog()
        SetOtherValues()

        ' m_isFromResize is True only while SetDBLayout and SetHistTrendLayout run, and is cleared
        ' afterwards.
        m_isFromResize = True

        SetDBLayout()


        SetHistTrendLayout()

        m_isFromResize = False
    End Sub
    ''' <summary>
    ''' obj is late-bound, so it needs Font, Left and Top members. iSize 8 or 9 picks the font, and
    ''' any other value leaves the font unchanged.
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
    ''' Like SetPos, and also sets Width and Height.
    ''' </summary>
    Private Sub SetPosII(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, _
        ByVal h As Integer, Optional ByVal iSize As Integer = 9)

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
    Private Sub frmAnalogInfo_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim iAns As Integer
        Dim sStr() As String
        Dim iCount As Integer
        Dim rs As OleDbCommand
        Dim rsSN As OleDbDataReader
        Dim sSQL As String
        Dim sConn As String
        Dim Ex As Exception
        Dim iI As Integer
        Dim iLoop As Integer
        Dim rsIV As OleDbCommand
        Dim rsIV2 As OleDbDataReader
        Dim sSQL1 As String

        ' Closing is refused while an Excel export is running.
        If m_flgExportingToExcel = True Then
            eventArgs.Cancel = True
            Exit Sub
        End If
        '--- Check if database records have been saved completely. --------
        If m_flgWriteToDB = True Then
            iAns = MsgBox(LoadLangString("9012") & vbCrLf & LoadLangString("9013") & Space(6) & vbCrLf & LoadLangString("9009"), MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ATC")
            ' 7 is the No result of a Yes/No message box; answering No keeps the form open.
            If iAns = 7 Then
                eventArgs.Cancel = True
                Exit Sub
            End If
        End If

        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False

        g_flgSignalFromController = False

        ' When another database file is in use, the shared connection is reopened on ARAnalog.mdb
        ' in the application folder, so the cleanup below runs against that file. If reopening
        ' fails, the form exits at once and no cleanup runs.
        If m_sLastDBFile <> Application.StartupPath & "\ARAnalog.mdb" Then
            sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARAnalog.mdb"

            Try
                g_cnAnalog.Close()
                g_cnAnalog = New OleDbConnection(sConn)
                g_cnAnalog.Open()
            Catch Ex
                ExitForm()

                Me.Dispose()
                Exit Sub
            End Try

        End If


        '=== Delete no needed SerialNumber table records. ========================================================================
        sSQL = "Select * From SerialNumber"
        ' All serial numbers are read into the array and the reader is closed before any delete
        ' runs. iCount stays -1 on an empty table, which skips the loop.
        ReDim sStr(0)
        iCount = -1
        rs = New OleDbCommand(sSQL, g_cnAnalog)
        rsSN = rs.ExecuteReader
        While rsSN.Read
            iCount = iCount + 1
            ReDim Preserve sStr(iCount)
            sStr(iCount) = rsSN("SNum").ToString
        End While
        rsSN.Close()

        If iCount > -1 Then
            For iI = 0 To UBound(sStr)
                sSQL1 = "Select SNum From Main Where SNum=?"
                rsIV = New OleDbCommand(sSQL1, g_cnAnalog)
                rsIV.Parameters.AddWithValue("?", sStr(iI))
                rsIV2 = rsIV.ExecuteReader

                ' A serial number with no Main row is deleted, and delete errors are ignored. This
                ' also removes the entry added at load when no reading was logged for it.
                If rsIV2.HasRows = False Then
                    m_sSql = "Delete From SerialNumber Where SNum=?"
                    m_Command = New OleDb.OleDbCommand(m_sSql, g_cnAnalog)
                    m_Command.Parameters.AddWithValue("?", sStr(iI))

                    Try
                        m_iRet = m_Command.ExecuteNonQuery
                    Catch ExIV1 As Exception
                    End Try

                End If
                rsIV2.Close()
            Next
        End If

        '=== Delete not needed Firmware table records. ============================================================================
        ReDim sStr(0)
        ' Same cleanup for Firmware: versions are matched against Main's Firmware column and
        ' deleted by Version.
        iCount = -1
        sSQL = "Select * From Firmware"
        rs = New OleDbCommand(sSQL, g_cnAnalog)
        rsSN = rs.ExecuteReader
        While rsSN.Read
            iCount = iCount + 1
            ReDim Preserve sStr(iCount)
            sStr(iCount) = rsSN("Version").ToString
        End While
        rsSN.Close()

        If iCount > -1 Then
            For iLoop = 0 To UBound(sStr)
                sSQL1 = "Select Firmware From Main Where Firmware=?"
                rsIV = New OleDbCommand(sSQL1, g_cnAnalog)
                rsIV.Parameters.AddWithValue("?", sStr(iLoop))
                rsIV2 = rsIV.ExecuteReader

                If rsIV2.HasRows = False Then
                    m_sSql = "Delete From Firmware Where Version=?"
                    m_Command = New OleDb.OleDbCommand(m_sSql, g_cnAnalog)
                    m_Command.Parameters.AddWithValue("?", sStr(iLoop))

                    Try
                        m_iRet = m_Command.ExecuteNonQuery
                    Catch ExIV1 As Exception
                    End Try

                End If

                rsIV2.Close()
            Next
        End If

        ' ExitForm runs before Dispose on both the normal path and the failed-reconnect path.
        ExitForm()

        Me.Dispose()
    End Sub

    ''' <summary>
    ''' All positions are fixed pixel values that do not depend on the form size, so calling this
    ''' from Resize only reapplies them.
    ''' </summary>
    Private Sub SetSystemInfo()

        StatusStrip1.Size = New System.Drawing.Size(200, 17)
        StatusPolling.Size = New System.Drawing.Size(200, 17)
        SSTabController.Font = g_fFontA9
        StatusPolling.Font = g_fFontA9

        grpBasicInfo.SetBounds(30, 30, 340, 117)
        grpBasicInfo.Font = g_fFontA9

        SetPos(lblFW, 43, 29)
        SetPos(lblSN, 15, 56)
        SetPos(lblTemp, 35, 83)

        lblFirmware.SetBounds(105, 28, 219, 16)
        lblFirmware.Font = g_fFontA9
        lblSerialNumber.SetBounds(105, 55, 219, 16)
        lblSerialNumber.Font = g_fFontA9
        lblInterTemp.SetBounds(105, 82, 219, 16)
        lblInterTemp.Font = g_fFontA9

        grpHistTemp.SetBounds(30, 161, 217, 86)
        grpHistTemp.Font = g_fFontA9

        SetPos(lblHisTempMin, 49, 26)
        SetPos(lblHisTempMax, 47, 55)

        lblHistMinTemp.SetBounds(77, 25, 90, 16)
        lblHistMinTemp.Font = g_fFontA9
        lblHistMaxTemp.SetBounds(77, 54, 90, 16)
        lblHistMaxTemp.Font = g_fFontA9
    End Sub

End Class
