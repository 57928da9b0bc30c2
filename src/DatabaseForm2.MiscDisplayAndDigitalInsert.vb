' Polls sixteen coils from address 896 with Modbus function 01, in RTU or ASCII framing, and shows
' them as four rows of shift-register bits. DisplayMisc runs the poll and fills the grid, then
' calls InsertDigital, which reads the _polledData and g_strErrMessage the poll left behind and
' writes one row per loop pass. On a failed poll the data becomes zeros, and InsertDigital also
' marks the matching Main row as Disconnected. A COM disconnection makes both methods return
' early.
Imports System.Data.OleDb

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    'Display DigitalFlag
    Private m_iDigitalCount As Integer
    Private m_iDigitalAddr As Integer

    'Write to DB
    Private m_Command As OleDbCommand
    Private m_sSql As String
    Private m_sTable As String
    Private _rowsAffected As Integer
    Private m_sTemp As String
    Private m_sInsert As String

    Public Sub DisplayMisc(ByVal sDate As String, ByVal sTime As String, _
                           ByVal iStartAddr As Integer, ByVal iCount As Integer, _
                           ByVal sTableName As String, ByVal iLoopCount As Integer)
        Dim I As Integer

        ' Nothing is polled while the monitoring timer is stopped.
        If TimerMonitor.Enabled = False Then
            Exit Sub
        End If

        ' Go on only if the bits are to be written to the database or shown in the grid (option
        ' 9).
        If (m_flgWriteToDB = False) And (m_iDigitalOption <> 9) Then
            Exit Sub
        End If

        m_iDigitalAddr = 896
        m_iDigitalCount = 16
        System.Threading.Thread.Sleep(1)

        ' Once m_flgPollingErr is set, later calls skip the poll and go straight to the zero data
        ' below.
        If m_flgPollingErr = False Then
            If f_sProtocol = "RTU" Then
                _polledData = Modbus01H_RTU(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
            ElseIf f_sProtocol = "ASCII" Then
                _polledData = Modbus01H_ASCII(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
            End If

            ' A disconnected port leaves the grid and the database untouched.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Exit Sub
            End If

            If (g_strErrMessage <> "OK") Or (_polledData = "") Then
                ' Any other error or an empty reply shares the failure handling under the label.
                GoTo PollingErr
            End If
        Else
PollingErr:
            m_flgPollingErr = True
            ' Four hex zeros are two bytes, that is sixteen zero bits, enough for every grid cell.
            _polledData = "0000"
        End If

        If m_iDigitalOption = 9 Then
            m_iRow = -1
            ' The first hex byte holds S0 to S7 and the second holds S8 to S15. Reversing each
            ' byte's bit string puts S0 at position 1 of m_sWord, the order the labels below
            ' expect.
            _response = Mid(_polledData, 1, 2)
            _responseBuffer2 = Mid(_polledData, 3, 2)
            _response = HexToBin(_response)
            _response = Reverse(_response)
            _responseBuffer2 = HexToBin(_responseBuffer2)
            _responseBuffer2 = Reverse(_responseBuffer2)
            m_sWord = _response & _responseBuffer2
            For I = 0 To m_iDigitalCount - 1
                m_arrWord(I) = Mid(m_sWord, I + 1, 1)

                If ((I Mod 4) = 0) Then
                    m_iRow = m_iRow + 1
                End If
                With GridShiftRegister
                    ' Each row holds four bits as label and value pairs in columns 0 to 7. For I =
                    ' 5 the row is 1 and the index is 10 - 8 = 2, so "S5" goes in column 2 and its
                    ' bit in column 3.
                    m_iIndex = (I * 2) - (m_iRow * 8)
                    .Rows(m_iRow).Cells(m_iIndex).Value = "S" & I

                    If m_arrWord(I) = 0 Then
                        m_Color = Color.Blue
                    Else
                        m_Color = Color.Red
                    End If
                    .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(I)
                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.ForeColor = m_Color

                End With
            Next I
        End If

        If m_flgWriteToDB = False Then
            Exit Sub
        End If

        ' Both flags must be set before anything is written.
        If m_flgWriting = False Then
            Exit Sub
        End If

        InsertDigital(sDate, sTime, 896, 16, "ShiftRegister", 1)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()

            Exit Sub
        End If
    End Sub

    Private Sub InsertDigital(ByVal sDate As String, ByVal sTime As String, _
                              ByVal iStartAddr As Integer, ByVal iCount As Integer, _
                              ByVal sTableName As String, ByVal iLoopCount As Integer)
        Dim L As Integer
        Dim J As Integer
        Dim K As Integer
        Dim I As Integer

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        'Insert Fail => Update Status=Disconnected
        If (g_strErrMessage <> "OK") Or (_polledData = "") Then
            m_sSql = "Update Main Set Status ='Disconnected' " & _
                     "Where Date=? " & _
                     "And Time=? " & _
                     "And SNum=?"
            m_Command = New OleDbCommand(m_sSql, g_cnControl)
            m_Command.Parameters.AddWithValue("@Date", sDate)
            m_Command.Parameters.AddWithValue("@Time", sTime)
            m_Command.Parameters.AddWithValue("@SNum", m_sSNum)
            Try
                _rowsAffected = m_Command.ExecuteNonQuery
            Catch ex As Exception
            End Try

            ' Sixty-four zeros fill four 16-character chunks, one for each of up to four loop
            ' passes.
            _polledData = ""
            For I = 1 To 64
                _polledData = _polledData & "0"
            Next I
        End If

        'Loop
        For L = 1 To iLoopCount
            m_sInsert = ""

            'I25-001 3 Transfer Digital Flag Only
            'by I25-003 1 Shift Register Organizes in One Table
            'No Loop
            If sTableName = "ShiftRegister" Then
                m_sTable = sTableName
                J = 1
            ElseIf (sTableName = "DigitalFlag_") And (iStartAddr = 640) Then
                ' With start address 640 the numbering is offset by four, so pass 1 writes
                ' DigitalFlag_5. Other names get the bare pass number.
                m_sTable = sTableName & (L + 4)
                J = 4
            Else
                m_sTable = sTableName & L
                J = 4
            End If

            ' Each pass takes its own 16 hex characters. For L = 2 these are characters 17 to 32.
            m_sTemp = Mid(_polledData, ((L - 1) * 16) + 1, 16)
            For I = 1 To J
                ' Each 4-character word is split into two bytes and handled the same way as in
                ' DisplayMisc.
                m_sWord = Mid(m_sTemp, ((I - 1) * 4) + 1, 4)
                _response = Mid(m_sWord, 1, 2)
                _responseBuffer2 = Mid(m_sWord, 3, 2)

                _response = HexToBin(_response)
                _response = Reverse(_response)
                _responseBuffer2 = HexToBin(_responseBuffer2)
                _responseBuffer2 = Reverse(_responseBuffer2)
                m_sWord = _response & _responseBuffer2
                For K = 1 To Len(m_sWord)
                    'Reach Max Bit and Digit.
                    If (I = J) And (K = Len(m_sWord)) Then
                        ' No comma follows the last bit of the last word, so the list closes
                        ' cleanly.
                        m_sInsert = m_sInsert & Mid(m_sWord, K, 1)
                    Else
                        m_sInsert = m_sInsert & Mid(m_sWord, K, 1) & ","
                    End If
                Next K
            Next I

            ' The three placeholders come before the bits, so the table's columns must be date,
            ' time, SNum and then one column per bit.
            m_sInsert = "Insert Into " & m_sTable & " " & _
                        "Values(?,?,?," & m_sInsert & ")"
            m_Command = New OleDbCommand(m_sInsert, g_cnControl)
            ' OleDb binds by position, so these must be added in placeholder order. The names play
            ' no part.
            m_Command.Parameters.AddWithValue("@Date", sDate)
            m_Command.Parameters.AddWithValue("@Time", sTime)
            m_Command.Parameters.AddWithValue("@SNum", m_sSNum)
            Try
                _rowsAffected = m_Command.ExecuteNonQuery
            Catch ex As Exception
                ' A failed insert shows the table name in the status bar, and the loop goes on to
                ' the next pass.
                Status2.Text = "DB - " & sTableName
            End Try
        Next L
    End Sub

End Class
