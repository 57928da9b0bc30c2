' Polls a device over Modbus in RTU or ASCII framing and puts the results into the form's database
' tables, trend labels and function-block grid, and maps function keys to the grid command
' buttons. All polling routines share the form's buffers (_polledData, _response) and the
' m_flgPollingErr flag. Once a read fails, that flag stays set. While it is set, later routines
' skip the device and write zero-filled data instead. Every read checks g_strErrMessage for "OK"
' and treats an empty reply as a failure too.
Imports System.Threading

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    Protected WithEvents btnAdd1 As System.Windows.Forms.Button
    Protected WithEvents btnUpdate1 As System.Windows.Forms.Button
    Protected WithEvents btnDel1 As System.Windows.Forms.Button
    Protected WithEvents btnQuery1 As System.Windows.Forms.Button
    Protected WithEvents btnAdd As System.Windows.Forms.Button
    Protected WithEvents btnUpdate As System.Windows.Forms.Button
    Protected WithEvents btnDel As System.Windows.Forms.Button
    Protected WithEvents btnQuery As System.Windows.Forms.Button

    ''' <summary>
    ''' Pending command for grid 1. An empty string means no add, update or delete is in progress,
    ''' so function keys act on the buttons instead of committing or rolling back.
    ''' </summary>
    Private m_sMainAction As String
    Private m_sSubAction As String
    Private m_sAction As String
    ''' <summary>
    ''' Selects which bank of 64 function blocks the grid shows. 0 disables DisplayFunBlockGrid, and
    ''' a value of n numbers the rows from B(64*(n-1)).
    ''' </summary>
    Private m_iFunBlockOption As Integer
    ''' <summary>
    ''' First register read for the function-block grid. It is also the base for the address text
    ''' shown in each row.
    ''' </summary>
    Private m_iFunBlockAddr As Integer
    Private _addressText As String
    Private _addressTextZero As String
    ''' <summary>
    ''' When False, GetRealTrendValue returns at once or stops partway through its pen loop.
    ''' </summary>
    Private m_flgMainSwitchOnOff As Boolean

    ''' <summary>
    ''' Reads one snapshot of registers for the given date and time and inserts it, split into
    ''' 4-character words, after Date, Time and SNum. On a failed read it marks the Main row as
    ''' Disconnected and inserts zeros instead. The one exception is a COM disconnect, where it
    ''' exits without writing anything.
    ''' </summary>
    Private Sub InsertAnalog(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, _
                             ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iOption As Integer)
        ' A failure in an earlier poll skips the device and goes straight to the Disconnected and
        ' zero-fill path.
        If m_flgPollingErr = True Then
            GoTo SETDISCONNECTED
        End If
        Select Case iOption
            ' Option 1 reads iCount registers as two halves of iCount/2 each, the second half
            ' starting right after the first.
            Case 1
                If f_sProtocol = "RTU" Then
                    _polledData = Modbus03H_RTU(f_iStation, iStartAddr, iCount / 2, False)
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
            ' Options 3 and 4 ignore the caller's address and count and read four blocks of 64
            ' registers. The start is raised by 64 before each read, so option 3 reads 596, 660,
            ' 724 and 788, and option 4 reads 852 to 1043.
            Case 3, 4
                _polledData = ""
                iCount = 64
                If iOption = 3 Then
                    iStartAddr = 532
                ElseIf iOption = 4 Then
                    iStartAddr = 788
                End If
                For x As Integer = 1 To 4
                    iStartAddr = iStartAddr + 64
                    Thread.Sleep(Delay(f_iBaudRate))
                    If f_sProtocol = "RTU" Then
                        _response = Modbus03H_RTU(f_iStation, iStartAddr, iCount / 2, False)
                        ' The second half is requested only if the first half succeeded. Its
                        ' result is appended after the check at the bottom of the loop.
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
                    ' Any failed half discards every block gathered so far, which sends control
                    ' into the zero-fill path below.
                    If g_strErrMessage <> "OK" OrElse _response = "" Then
                        _polledData = ""
                        Exit For
                    End If
                    _polledData = _polledData & _response
                Next
        End Select
        ' A disconnected port exits here, so nothing is written and the polling error flag is left
        ' unchanged.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If
        If g_strErrMessage = "OK" AndAlso _polledData <> "" Then
            GoTo SKIPMAKEZERO
        End If
SETDISCONNECTED:
        m_flgPollingErr = True
        ' Status is updated for the Main row that matches this snapshot's Date, Time and SNum. A
        ' database error here is ignored, so the zero rows are still inserted.
        m_sSql = "Update Main Set Status ='Disconnected' Where Date=? And Time=? And SNum=?"
        m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
        m_Command.Parameters.AddWithValue("@Date", If(sDate, ""))
        m_Command.Parameters.AddWithValue("@Time", If(sTime, ""))
        m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Try
            _rowsAffected = m_Command.ExecuteNonQuery()
        Catch ex As System.Exception
        End Try
        _polledData = ""
        ' Zero-fill lengths match a normal reply: 256 characters (64 words) for option 1, 128 (32
        ' words) for option 2, and 1024 for options 3 and 4, which the insert loop splits into
        ' four 256-character tables.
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
        ' Each pass inserts one row. Options 1 and 2 insert the whole buffer into sTableName on
        ' every pass. Option 3 writes slice y into sTableName & y, and option 4 into sTableName &
        ' (y + 4).
        For y As Integer = 1 To iLoopCount
            m_sInsert = ""
            m_Command = New System.Data.OleDb.OleDbCommand("", g_cnControl)
            m_Command.Parameters.AddWithValue("@Date", If(sDate, ""))
            m_Command.Parameters.AddWithValue("@Time", If(sTime, ""))
            m_Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
            If iOption <= 2 Then
                m_sTable = sTableName
                m_sTemp = _polledData
            ElseIf iOption = 3 Then
                m_sTable = sTableName & y
                ' Slice y covers characters (y-1)*256+1 to y*256. For example, y = 2 takes
                ' characters 257 to 512, which are registers 65 to 128 of the buffer.
                m_sTemp = Mid(_polledData, (y - 1) * 256 + 1, 256)
            Else
                m_sTable = sTableName & (y + 4)
                m_sTemp = Mid(_polledData, (y - 1) * 256 + 1, 256)
            End If
            ' One positional parameter and one placeholder are added per 4-character word, so a
            ' 256-character slice gives 64 word values after the three key columns.
            For x As Double = 1 To Len(m_sTemp) / 4
                m_sWord = Mid(m_sTemp, (x - 1) * 4 + 1, 4)
                m_Command.Parameters.AddWithValue("@Word" & x, m_sWord)
                If x = Len(m_sTemp) / 4 Then
                    m_sInsert = m_sInsert & "?"
                Else
                    m_sInsert = m_sInsert & "?,"
                End If
            Next
            ' The table's columns must be Date, Time, SNum and then exactly one column per word,
            ' because the insert lists no column names.
            m_sInsert = "Insert Into " & m_sTable & " Values(?,?,?," & m_sInsert & ")"
            m_Command.CommandText = m_sInsert
            Try
                _rowsAffected = m_Command.ExecuteNonQuery()
            Catch ex As System.Exception
                ' A failed insert only shows the base table name in the status bar, and the
                ' remaining passes still run.
                Status2.Text = "DB - " & sTableName
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the live value of each enabled trend pen by reading one register at an address
    ''' chosen by the pen's type. It stops at the first failed read.
    ''' </summary>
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
            If m_flgMainSwitchOnOff = False Then
                Exit For
            End If
            ' The pen type picks the base address and the pen index offsets it. For example, an AQ
            ' pen with index 3 reads register 567.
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
                iAddr = iAddr + k
                ' The delay between requests is derived from the baud rate through Delay.
                Thread.Sleep(Delay(f_iBaudRate))
                ' Checked after the delay, so a failure flagged by another routine during the
                ' sleep still stops this loop.
                If m_flgPollingErr = True Then
                    Exit For
                End If
                If f_sProtocol = "RTU" Then
                    sValue = Modbus03H_RTU(f_iStation, iAddr, y, False)
                ElseIf f_sProtocol = "ASCII" Then
                    sValue = Modbus03H_ASCII(f_iStation, iAddr, y, False)
                End If
                ' Pens after a failed read are not updated and keep their previous text.
                If g_strErrMessage <> "OK" OrElse sValue = "" Then
                    Exit For
                End If
                lblValRight(i).Text = GetHexValue(sValue)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads 256 consecutive registers and 256 coils starting at m_iFunBlockAddr, then fills 64
    ''' grid rows. Each row shows four registers and four bits. The grid must already have at least
    ''' 64 rows and 11 columns.
    ''' </summary>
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
        If m_iFunBlockOption = 0 Then
            Exit Sub
        End If

        j = 0
        iAddrStart = m_iFunBlockAddr
        ReDim sWordHex(63)
        ReDim sWordShort(3)
        _polledData = ""
        iCount = 16
        ' The outer loop advances the base by 64 and the inner loop by 16. Together they cover
        ' registers m_iFunBlockAddr to m_iFunBlockAddr+255 in order, as 16 reads of 16 registers.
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
                If g_strErrMessage <> "OK" OrElse _response = "" Then
                    GoTo MAKEZEROVAL
                End If
                GoTo ADDVAL
' On any failure the buffer becomes 1024 zeros (256 registers of 4 characters each), and the jump
' to SKIPADDVAL leaves both loops.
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
        ' The coil read is skipped once any register read has failed, so either both parts show
        ' live data or the coils show zeros.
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
        _responseBuffer2 = "0000000000000000000000000000000000000000000000000000000000000000"
SKIPMAKEZERODI:
        ' The reply is converted to a bit string and reversed before slicing, and bits are then
        ' taken left to right across rows.
        _responseBuffer2 = HexToBin(_responseBuffer2)
        _responseBuffer2 = Reverse(_responseBuffer2)
        m_iRow = -1
        For y = 1 To 64
            ' Each 16-character slice holds four registers. For example, slice 2 covers characters
            ' 17 to 32 of the buffer.
            sWordHex(y - 1) = Mid(_polledData, (y - 1) * 16 + 1, 16)
        Next
        For z = 1 To 64
            m_iRow = m_iRow + 1
            With GridFunBlock
                ' The arithmetic happens before the concatenation. With a base of 0, row 2 shows
                ' "45" and "05". The prefix marks the register or coil form of the same address,
                ' which is block start + 1.
                _addressText = "4" & m_iFunBlockAddr + (z - 1) * 4 + 1
                _addressTextZero = "0" & m_iFunBlockAddr + (z - 1) * 4 + 1
                ' Block number continues across banks. With option 2, the first row is B64.
                .Rows(m_iRow).Cells(0).Value = "B" & z - 1 + (m_iFunBlockOption - 1) * 64
                .Rows(m_iRow).Cells(1).Value = _addressText
                .Rows(m_iRow).Cells(6).Value = _addressTextZero
                For y = 1 To 4
                    sWordShort(y - 1) = Mid(sWordHex(z - 1), (y - 1) * 4 + 1, 4)
                    ' The cboFormat3 setting decides whether the raw hex text or the GetHexValue
                    ' conversion is shown.
                    If cboFormat3.Text = "Hex" Then
                        .Rows(m_iRow).Cells(y + 1).Value = "0x" & sWordShort(y - 1)
                    Else
                        .Rows(m_iRow).Cells(y + 1).Value = GetHexValue(sWordShort(y - 1))
                    End If
                Next
                ' j runs on across rows, so row z shows bits 4z-3 to 4z of the reversed coil
                ' string in columns 7 to 10.
                For y = 7 To 10
                    j = j + 1
                    .Rows(m_iRow).Cells(y).Value = Mid(_responseBuffer2, j, 1)
                Next
            End With
        Next
    End Sub

    ''' <summary>
    ''' Routes keys to the button handlers of the selected grid (1, 2 or 3). With no action pending,
    ''' F1 to F4 and Delete run Query, Add, Update and Delete. Once an action is pending, Escape
    ''' rolls back and Enter commits.
    ''' </summary>
    Private Sub frmDB5288_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If m_flgExitKeyDown = True Then
            Exit Sub
        End If
        ' Each shortcut first checks that its button is enabled and visible, so a key can never
        ' trigger a command the button would not allow.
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
                    ' Alt+F4 is passed through so it is not treated as Delete.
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
                ' This exit keeps Escape and Enter from reaching rollback or commit when no action
                ' is pending.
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
                    ' On grid 3 the Delete key also needs m_flgHandleDel, while F4 does not.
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

End Class
