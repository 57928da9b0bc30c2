' Polls a Modbus device with function 03H register reads and function 01H coil reads, over TCP,
' RTU or ASCII. The results go either into database tables or onto the form's grids and labels.
' The same file also lays out the analog grid and maps function keys to the form's buttons. Every
' read picks its transport the same way: UseTcp first, then f_sProtocol "RTU" or "ASCII". A read
' counts as successful only when g_strErrMessage is "OK" and the reply is non-empty. The shared
' m_flgPollingErr flag links the routines: once a read fails, later reads are skipped and zero
' strings stand in for replies, which are sliced as hex text at four characters per register.
Imports System.Data.OleDb
Imports WindowsApplication1.modModbusRTU
Imports WindowsApplication1.modOperation
Imports System.Threading

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so their events can be bound with Handles clauses; frmDB5388_KeyDown
    ''' checks their Enabled and Visible state before calling the matching click handler.
    ''' </summary>
    Protected WithEvents btnDel2 As System.Windows.Forms.Button
    Protected WithEvents btnQuery2 As System.Windows.Forms.Button
    Protected WithEvents btnAdd1 As System.Windows.Forms.Button
    Protected WithEvents btnUpdate1 As System.Windows.Forms.Button
    Protected WithEvents btnDel1 As System.Windows.Forms.Button
    Protected WithEvents btnQuery1 As System.Windows.Forms.Button
    Protected WithEvents btnAdd As System.Windows.Forms.Button
    Protected WithEvents btnUpdate As System.Windows.Forms.Button
    Protected WithEvents btnDel As System.Windows.Forms.Button

    ''' <summary>
    ''' Puts the eight labels Main and Ext.1 to Ext.7 down column 0, one per row from 0 to 7, with
    ''' alternating Lavender and PaleGoldenrod backgrounds. It hides column 9 so the grid can shrink
    ''' to 1013 pixels. GridAnalogDisplay must already have at least eight rows and ten columns.
    ''' m_flgSetGridAnalogDisplay records that a layout has been applied.
    ''' </summary>
    Private Sub ApplyNarrowGridLayout()
        With GridAnalogDisplay
            .Width = 1013
            .Columns(9).Visible = False
            .Rows(0).Cells(0).Value = "Main"
            .Rows(0).Cells(0).Style.BackColor = Color.Lavender
            .Rows(1).Cells(0).Value = "Ext.1"
            .Rows(1).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(2).Cells(0).Value = "Ext.2"
            .Rows(2).Cells(0).Style.BackColor = Color.Lavender
            .Rows(3).Cells(0).Value = "Ext.3"
            .Rows(3).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(4).Cells(0).Value = "Ext.4"
            .Rows(4).Cells(0).Style.BackColor = Color.Lavender
            .Rows(5).Cells(0).Value = "Ext.5"
            .Rows(5).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(6).Cells(0).Value = "Ext.6"
            .Rows(6).Cells(0).Style.BackColor = Color.Lavender
            .Rows(7).Cells(0).Value = "Ext.7"
            .Rows(7).Cells(0).Style.BackColor = Color.PaleGoldenrod
        End With

        m_flgSetGridAnalogDisplay = True
    End Sub

    ''' <summary>
    ''' Fits the same eight labels into four rows by using column 9 as a second label column, which
    ''' is why that column is shown and the grid widened to 1083. Main, Ext.2, Ext.4 and Ext.6 go
    ''' down column 0 and the odd extensions down column 9. Colours form a checkerboard, so
    ''' neighbours differ both across and down. Needs at least four rows and ten columns.
    ''' </summary>
    Private Sub ApplyWideGridLayout()
        With GridAnalogDisplay
            .Width = 1083
            .Columns(9).Visible = True
            .Rows(0).Cells(0).Value = "Main"
            .Rows(0).Cells(0).Style.BackColor = Color.Lavender
            .Rows(0).Cells(9).Value = "Ext.1"
            .Rows(0).Cells(9).Style.BackColor = Color.PaleGoldenrod
            .Rows(1).Cells(0).Value = "Ext.2"
            .Rows(1).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(1).Cells(9).Value = "Ext.3"
            .Rows(1).Cells(9).Style.BackColor = Color.Lavender
            .Rows(2).Cells(0).Value = "Ext.4"
            .Rows(2).Cells(0).Style.BackColor = Color.Lavender
            .Rows(2).Cells(9).Value = "Ext.5"
            .Rows(2).Cells(9).Style.BackColor = Color.PaleGoldenrod
            .Rows(3).Cells(0).Value = "Ext.6"
            .Rows(3).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(3).Cells(9).Value = "Ext.7"
            .Rows(3).Cells(9).Style.BackColor = Color.Lavender
        End With

        m_flgSetGridAnalogDisplay = True
    End Sub

    ''' <summary>
    ''' Reads one snapshot of registers and inserts it into one or more tables keyed by sDate, sTime
    ''' and m_sSNum. iOption 1 reads iCount registers as two halves and 2 reads them in one request.
    ''' Options 3, 4 and 5 replace iStartAddr and iCount and read four 64-register blocks from fixed
    ''' bases. On a read failure the Main row is marked Disconnected and zeros of the expected
    ''' length are inserted instead.
    ''' </summary>
    Private Sub InsertAnalog(sDate As String, sTime As String, iStartAddr As Integer, iCount As Integer, _
                             sTableName As String, iLoopCount As Integer, iOption As Integer)
        Dim i As Integer
        Dim dPos As Double
        ' A failure earlier in the same poll skips the device and goes straight to the
        ' Disconnected and zero-fill path.
        If m_flgPollingErr = True Then GoTo NextAction
        Select Case iOption
            Case 1
                If UseTcp = True Then
                    ' Two requests of iCount / 2 registers, the second starting right after the
                    ' first, concatenated so Response reads like a single request of iCount
                    ' registers.
                    Response = Modbus03H_TCP(f_iStation, iStartAddr, iCount / 2, False)
                    Response = Response & Modbus03H_TCP(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                ElseIf f_sProtocol = "RTU" Then
                    Response = Modbus03H_RTU(f_iStation, iStartAddr, iCount / 2, False)
                    Response = Response & Modbus03H_RTU(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                ElseIf f_sProtocol = "ASCII" Then
                    Response = Modbus03H_ASCII(f_iStation, iStartAddr, iCount / 2, False)
                    Response = Response & Modbus03H_ASCII(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                End If
            Case 2
                If UseTcp = True Then
                    Response = Modbus03H_TCP(f_iStation, iStartAddr, iCount, False)
                ElseIf f_sProtocol = "RTU" Then
                    Response = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                ElseIf f_sProtocol = "ASCII" Then
                    Response = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                End If
            ' Fixed block layout: the base is 532, 788 or 6936 and each pass adds 64 before
            ' reading, so option 3 reads blocks at 596, 660, 724 and 788, each as two 32-register
            ' requests.
            Case 3, 4, 5
                Response = ""
                iCount = 64
                If iOption = 3 Then
                    iStartAddr = 532
                ElseIf iOption = 4 Then
                    iStartAddr = 532 + 256
                ElseIf iOption = 5 Then
                    iStartAddr = 6936
                End If
                For i = 1 To 4 'Ext.1又分了4段
                    iStartAddr = iStartAddr + 64
                    If UseTcp = True Then
                        HighBits = Modbus03H_TCP(f_iStation, iStartAddr, iCount / 2, False)
                        ' The second half is requested only when the first half came back; its
                        ' reply stays in HighBits and is appended after the check below.
                        If g_strErrMessage = "OK" AndAlso HighBits <> "" Then
                            Response = Response & HighBits
                            HighBits = Modbus03H_TCP(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                        End If
                    ElseIf f_sProtocol = "RTU" Then
                        HighBits = Modbus03H_RTU(f_iStation, iStartAddr, iCount / 2, False)
                        If g_strErrMessage = "OK" AndAlso HighBits <> "" Then
                            Response = Response & HighBits
                            HighBits = Modbus03H_RTU(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                        End If
                    ElseIf f_sProtocol = "ASCII" Then
                        HighBits = Modbus03H_ASCII(f_iStation, iStartAddr, iCount / 2, False)
                        If g_strErrMessage = "OK" AndAlso HighBits <> "" Then
                            Response = Response & HighBits
                            HighBits = Modbus03H_ASCII(f_iStation, iStartAddr + iCount / 2, iCount / 2, False)
                        End If
                    End If
                    ' Any failed half discards the blocks already gathered, so a partial read is
                    ' never inserted and the zero-fill path takes over.
                    If g_strErrMessage <> "OK" OrElse HighBits = "" Then
                        Response = ""
                        Exit For
                    End If
                    '放置64个int的数据进去
                    Response = Response & HighBits
                Next
        End Select
        ' A disconnected serial port ends the call without touching the database, unlike other
        ' errors, which mark the row Disconnected and insert zeros.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub
        If g_strErrMessage <> "OK" Or Response = "" Then
        Else
            GoTo UpdateDatabase
        End If
NextAction:
        ' Sets the shared flag so later reads in this poll are skipped; an exception from the
        ' status update is swallowed and the inserts still run.
        m_flgPollingErr = True
        m_sSql = "Update Main Set Status ='Disconnected' Where Date=? And Time=? And SNum=?"
        m_Command = New OleDbCommand(m_sSql, g_cnControl)
        m_Command.Parameters.AddWithValue("@Date", If(sDate, ""))
        m_Command.Parameters.AddWithValue("@Time", If(sTime, ""))
        m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Try
            RowsAffected = m_Command.ExecuteNonQuery()
        Catch ex As Exception ' Handle the Exception.
        End Try
        Response = ""
        Select Case iOption
            Case 1
                ' RowsAffected is reused as a zero count matching what the inserts below slice:
                ' 256, 128 or 1024 hex digits, that is 64 words, 32 words, or four blocks of 64
                ' words.
                RowsAffected = &H100
            Case 2
                RowsAffected = &H80
            Case 3, 4, 5
                RowsAffected = &H400
        End Select
        For i = 1 To RowsAffected
            Response = Response & "0"
        Next
UpdateDatabase:
        ' One INSERT per pass. Options 1 and 2 write the whole Response to sTableName on every
        ' pass. Options 3, 4 and 5 write 256-character slices to numbered tables 1-4, 5-8 and
        ' 9-12; & binds looser than +, so sTableName & i + 4 appends i+4. With iLoopCount 4, each
        ' block lands in its own table.
        For i = 1 To iLoopCount
            m_sInsert = ""
            If iOption <= 2 Then
                m_sTable = sTableName
                m_sTemp = Response
            ElseIf iOption = 3 Then
                m_sTable = sTableName & i
                m_sTemp = Mid(Response, (i - 1) * 256 + 1, 256)
            ElseIf iOption = 4 Then
                m_sTable = sTableName & i + 4
                m_sTemp = Mid(Response, (i - 1) * 256 + 1, 256)
            Else
                m_sTable = sTableName & i + 8
                m_sTemp = Mid(Response, (i - 1) * 256 + 1, 256)
            End If
            m_Command = New OleDbCommand()
            ' OleDb binds ? placeholders by position, so Date, Time and SNum must be added first
            ' to match the first three Values columns, then one parameter per word in order.
            m_Command.Parameters.AddWithValue("@Date", If(sDate, ""))
            m_Command.Parameters.AddWithValue("@Time", If(sTime, ""))
            m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
            ' Each four-character hex word becomes its own column. A 256-character slice gives 64
            ' word parameters, so the statement has 3 + 64 = 67 placeholders; the last one gets no
            ' trailing comma.
            For dPos = 1 To Len(m_sTemp) / 4
                m_sWord = Mid(m_sTemp, (dPos - 1) * 4 + 1, 4)
                m_Command.Parameters.AddWithValue("@W" & dPos, m_sWord)
                If dPos = Len(m_sTemp) / 4 Then
                    m_sInsert = m_sInsert & "?"
                Else
                    m_sInsert = m_sInsert & "?,"
                End If
            Next
            m_sInsert = "Insert Into " & m_sTable & " Values(?,?,?," & m_sInsert & ")"
            m_Command.CommandText = m_sInsert
            m_Command.Connection = g_cnControl
            Try
                RowsAffected = m_Command.ExecuteNonQuery()
            Catch ex As Exception ' Handle the Exception.
                ' An insert failure only shows the base table name in Status2, and the loop goes
                ' on to the next table.
                Status2.Text = "DB - " & sTableName
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the live value label of each of the eight trend pens by reading one holding
    ''' register per enabled pen. The address is a base chosen by the pen's source type plus the pen
    ''' index; for example, an AQ pen with index 3 reads &amp;H234 + 3 = 567. The main switch is
    ''' rechecked on each pass, so turning it off stops the loop. The first failed read ends the
    ''' refresh and leaves later labels unchanged.
    ''' </summary>
    Private Sub GetRealTrendValue()
        Dim iCount, i As Integer
        Dim iOnePenValue As Integer
        Dim iAddr As Integer
        Dim sPenValue, sHexValue As String
        If m_flgMainSwitchOnOff = False Then Exit Sub
        iCount = 1
        For i = 1 To 8
            If m_flgMainSwitchOnOff = False Then Exit Sub
            sPenValue = m_sPenName(i - 1)
            iOnePenValue = m_iPenIndex(i - 1)
            ' arrSwitch and lblValRight are indexed from 1, while m_sPenName and m_iPenIndex are
            ' indexed from 0.
            If arrSwitch(i) = True And sPenValue <> "None" Then
                Select Case sPenValue
                    Case "AI"
                        iAddr = &H1F4
                    Case "AQ"
                        iAddr = &H234
                    Case "AM"
                        iAddr = &H254
                    Case "RAM"
                        iAddr = &H1B58
                End Select
                sHexValue = ""
                'just add delay for old devices which can be slow
                iAddr = iAddr + iOnePenValue
                ' Waits a pause sized by Delay for the current baud rate before each request, then
                ' bails out if polling has already failed.
                Thread.Sleep(Delay(f_iBaudRate))
                If m_flgPollingErr = True Then Exit Sub
                If UseTcp = True Then
                    sHexValue = Modbus03H_TCP(f_iStation, iAddr, iCount, False)
                ElseIf f_sProtocol = "RTU" Then
                    sHexValue = Modbus03H_RTU(f_iStation, iAddr, iCount, False)
                ElseIf f_sProtocol = "ASCII" Then
                    sHexValue = Modbus03H_ASCII(f_iStation, iAddr, iCount, False)
                End If
                If g_strErrMessage <> "OK" Or sHexValue = "" Then Exit Sub
                lblValRight(i).Text = GetHexValue(sHexValue)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the 64 rows of GridFunBlock with one page of function-block data: 256 holding
    ''' registers and 256 coils from m_iFunBlockAddr, four of each per block. Runs only while
    ''' TimerMonitor is enabled and m_iFunBlockOption selects a page. Failed reads set
    ''' m_flgPollingErr and substitute zeros, so the grid is still fully redrawn.
    ''' </summary>
    Private Sub DisplayFunBlockGrid()
        Dim sLinkBit(), sTemp() As String, iCount, iModbusAddr, iFunBLockAddr As Integer
        Dim iRow As Integer
        Dim iPart As Integer
        Dim iBit As Integer
        If TimerMonitor.Enabled = False Then Exit Sub
        If m_iFunBlockOption = 0 Then Exit Sub
        '读数
        iBit = 0
        iModbusAddr = m_iFunBlockAddr
        ReDim sLinkBit(63), sTemp(3)
        Response = ""
        iCount = 16
        ' Four groups of 64 registers, each fetched as four 16-register requests; the group starts
        ' step by 64 and the parts by 16. Together the 16 requests cover 256 consecutive
        ' registers, leaving Response 1024 hex digits long.
        For iRow = 1 To 4
            iFunBLockAddr = iModbusAddr
            For iPart = 1 To 4
                HighBits = ""
                If m_flgPollingErr = True Then GoTo ReadFailed
                If UseTcp = True Then
                    HighBits = Modbus03H_TCP(f_iStation, iFunBLockAddr, iCount, False)
                ElseIf f_sProtocol = "RTU" Then
                    HighBits = Modbus03H_RTU(f_iStation, iFunBLockAddr, iCount, False)
                ElseIf f_sProtocol = "ASCII" Then
                    HighBits = Modbus03H_ASCII(f_iStation, iFunBLockAddr, iCount, False)
                End If
                If g_strErrMessage <> "OK" Or HighBits = "" Then GoTo ReadFailed
                iFunBLockAddr = iFunBLockAddr + iCount
                Response = Response & HighBits
            Next
            iModbusAddr = iModbusAddr + 64
        Next
        GoTo NextAction
ReadFailed:
        m_flgPollingErr = True
        Response = ""
        ' 1024 zeros, the length a full read yields, so the 64 slices of 16 digits below still
        ' exist.
        For iCount = 1 To &H400
            Response = Response & "0"
        Next
NextAction:
        'Read the run or stop command
        System.Threading.Thread.Sleep(1)
        ' The coil read is skipped when this poll's register read, or any earlier one, has failed.
        If m_flgPollingErr = True Then GoTo SetZero
        If UseTcp = True Then
            ' Function 01H over &H100 = 256 coils, which the grid consumes four per row across 64
            ' rows.
            LowBits = Modbus01H_TCP(f_iStation, m_iFunBlockAddr, &H100, False)
        ElseIf f_sProtocol = "RTU" Then
            LowBits = Modbus01H_RTU(f_iStation, m_iFunBlockAddr, &H100, False)
        ElseIf f_sProtocol = "ASCII" Then
            LowBits = Modbus01H_ASCII(f_iStation, m_iFunBlockAddr, &H100, False)
        End If
        If g_strErrMessage <> "OK" Or LowBits = Nothing Then
        Else
            GoTo ConvertBits
        End If
SetZero:
        m_flgPollingErr = True
        ' Fallback of 64 zero hex digits, one digit for each four of the 256 coils.
        LowBits = "0000000000000000000000000000000000000000000000000000000000000000"
ConvertBits:
        ' HexToBin turns the hex reply into a bit string, which is then reversed before the grid
        ' reads it from position 1.
        LowBits = HexToBin(LowBits)
        LowBits = Reverse(LowBits)
        m_iRow = -1
        ' sLinkBit(n) holds the 16 hex digits of block n, that is, its four registers.
        For iCount = 1 To 64
            sLinkBit(iCount - 1) = Mid(Response, (iCount - 1) * 16 + 1, 16)
        Next
        For iRow = 1 To 64
            m_iRow = m_iRow + 1
            With GridFunBlock
                ' References are 1-based, with prefix 4 for registers and 0 for coils;
                ' m_iFunBlockAddr 1000 with row 3 gives 1009, shown as 41009 and 01009.
                m_sRegisterText = "4" & (m_iFunBlockAddr + (iRow - 1) * 4 + 1)
                m_sCoilReference = "0" & (m_iFunBlockAddr + (iRow - 1) * 4 + 1)
                ' Arithmetic binds tighter than &, so block numbers continue across pages; for
                ' example, option 2 labels its first row B64.
                .Rows(m_iRow).Cells(0).Value = "B" & iRow - 1 + (m_iFunBlockOption - 1) * 64
                .Rows(m_iRow).Cells(1).Value = m_sRegisterText
                .Rows(m_iRow).Cells(6).Value = m_sCoilReference
                For iCount = 1 To 4
                    sTemp(iCount - 1) = Mid(sLinkBit(iRow - 1), (iCount - 1) * 4 + 1, 4)
                    ' Cells 2 to 5 show the four registers either as raw hex with a 0x prefix or
                    ' converted through GetHexValue.
                    If cboFormat3.Text = "Hex" Then
                        .Rows(m_iRow).Cells(iCount + 1).Value = "0x" & sTemp(iCount - 1)
                    Else
                        .Rows(m_iRow).Cells(iCount + 1).Value = GetHexValue(sTemp(iCount - 1))
                    End If
                Next
                ' iBit is not reset between rows, so row r (counting from 1) shows bits 4r-3 to 4r
                ' of the coil string in cells 7 to 10.
                For iCount = 7 To 10
                    iBit += 1
                    .Rows(m_iRow).Cells(iCount).Value = Mid(LowBits, iBit, 1)
                Next
            End With
        Next
    End Sub

    ''' <summary>
    ''' Maps keys to the button set of the grid chosen by m_iGridSelected. Grid 1 uses the buttons
    ''' ending in 1 and m_sMainAction, grid 2 those ending in 2 and m_sSubAction, and grid 3 the
    ''' unsuffixed buttons and m_sAction. With an empty action string, F1 queries, F2 adds, F3
    ''' updates, and F4 or Delete deletes, each only if the button is enabled and visible. Otherwise
    ''' Escape rolls back and Enter commits. m_flgExitKeyDown turns all of this off.
    ''' </summary>
    Private Sub frmDB5388_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If m_flgExitKeyDown = True Then Exit Sub
        If m_iGridSelected = 1 Then
            If m_sMainAction = "" Then
                If e.KeyCode = Keys.F1 Then
                    If btnQuery1.Enabled = False OrElse btnQuery1.Visible = False Then Exit Sub
                    btnQuery1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F2 Then
                    If btnAdd1.Enabled = False OrElse btnAdd1.Visible = False Then Exit Sub
                    btnAdd1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F3 Then
                    If btnUpdate1.Enabled = False OrElse btnUpdate1.Visible = False Then Exit Sub
                    btnUpdate1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F4 Then
                    ' Alt+F4 is ignored here so it is never taken as a delete.
                    If e.Alt = True Then Exit Sub
                    If btnDel1.Enabled = False OrElse btnDel1.Visible = False Then Exit Sub
                    btnDel1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Delete Then
                    If btnDel1.Enabled = False OrElse btnDel1.Visible = False Then Exit Sub
                    btnDel1_Click(sender, New System.EventArgs)
                End If
            Else
                ' While m_sMainAction is set, only Escape and Enter act, calling the rollback or
                ' commit handler.
                If e.KeyCode = Keys.Escape Then
                    btnRollBack1_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Enter Then
                    btnCommit1_Click(sender, New System.EventArgs)
                End If
            End If
        ElseIf m_iGridSelected = 2 Then
            If m_sSubAction = "" Then
                If e.KeyCode = Keys.F1 Then
                    If btnQuery2.Enabled = False OrElse btnQuery2.Visible = False Then Exit Sub
                    btnQuery2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F2 Then
                    If btnAdd2.Enabled = False OrElse btnAdd2.Visible = False Then Exit Sub
                    btnAdd2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F3 Then
                    If btnUpdate2.Enabled = False OrElse btnUpdate2.Visible = False Then Exit Sub
                    btnUpdate2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F4 Then
                    If e.Alt = True Then Exit Sub
                    If btnDel2.Enabled = False OrElse btnDel2.Visible = False Then Exit Sub
                    btnDel2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Delete Then
                    If btnDel2.Enabled = False OrElse btnDel2.Visible = False Then Exit Sub
                    btnDel2_Click(sender, New System.EventArgs)
                End If
            Else
                If e.KeyCode = Keys.Escape Then
                    btnRollBack2_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Enter Then
                    btnCommit2_Click(sender, New System.EventArgs)
                End If
            End If
        ElseIf m_iGridSelected = 3 Then
            If m_sAction = "" Then
                If e.KeyCode = Keys.F1 Then
                    If btnQuery.Enabled = False OrElse btnQuery.Visible = False Then Exit Sub
                    btnQuery_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F2 Then
                    If btnAdd.Enabled = False OrElse btnAdd.Visible = False Then Exit Sub
                    btnAdd_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F3 Then
                    If btnUpdate.Enabled = False OrElse btnUpdate.Visible = False Then Exit Sub
                    btnUpdate_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.F4 Then
                    If e.Alt = True Then Exit Sub
                    If btnDel.Enabled = False OrElse btnDel.Visible = False Then Exit Sub
                    btnDel_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Delete Then
                    ' Delete in this grid also requires m_flgHandleDel, which F4 does not check.
                    If btnDel.Enabled = True AndAlso btnDel.Visible = True AndAlso m_flgHandleDel = True Then
                    Else
                        Exit Sub
                    End If
                    btnDel_Click(sender, New System.EventArgs)
                End If
            Else
                If e.KeyCode = Keys.Escape Then
                    btnRollBack_Click(sender, New System.EventArgs)
                ElseIf e.KeyCode = Keys.Enter Then
                    btnCommit_Click(sender, New System.EventArgs)
                End If
            End If
        End If

    End Sub

End Class
