Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    Private m_sTable As String 'for DB table
    Private m_sTemp As String
    Private m_sInsert As String

#Region " Miscellaneous "

    Public Sub DisplayMisc(ByVal sDate As String, ByVal sTime As String, _
            ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, _
            ByVal iLoopCount As Integer)

        If TimerMonitor.Enabled = False Then Exit Sub

        'Get the the Data from Micro once in software poll and ignoring db poll
        If Not (m_flgWriteToDB OrElse (m_iDigitalOption = 9)) Then Exit Sub

        m_iDigitalAddr = 896
        m_iDigitalCount = 16

        Threading.Thread.Sleep(1)

        ' Once a poll has failed, later calls skip the read and reuse zeros; this method never
        ' clears the flag.
        If m_flgPollingErr = True Then GoTo Poll

        ' Any other protocol value leaves the previous response in place.
        If f_sProtocol = "RTU" Then
            _responseText = modModbusRTU.Modbus01H_RTU(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
        ElseIf f_sProtocol = "ASCII" Then
            _responseText = modModbusASCII.Modbus01H_ASCII(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
        End If

        'incase the COMx is disconnect
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub

        ' A lost port has already returned above before the view or DB is touched; any other error
        ' or an empty reply falls through to zeros.
        If Not ((g_strErrMessage = "OK") AndAlso (_responseText <> "")) Then GoTo Poll

        GoTo Write

Poll:
        m_flgPollingErr = True
        ' Four hex characters cover all sixteen bits, so the view shows zeros.
        _responseText = "0000"

Write:
        'Refresh the shift register view
        If Not (m_iDigitalOption = 9) Then GoTo InsertDB

        m_iRow = -1
        ' Modbus packs coils lowest bit first within each byte, so each byte is converted and
        ' reversed on its own before the two are joined.
        WordPart1 = Mid$(_responseText, 1, 2)
        WordPart2 = Mid$(_responseText, 3, 2)

        'Just to convert HEXA to BINARY
        WordPart1 = HexToBin(WordPart1)
        WordPart1 = Reverse(WordPart1)
        WordPart2 = HexToBin(WordPart2)
        WordPart2 = Reverse(WordPart2)
        m_sWord = WordPart1 + WordPart2

        For i As Integer = 0 To m_iDigitalCount - 1
            m_arrWord(i) = Mid$(m_sWord, i + 1, 1)

            'Arrange in word fashion
            If ((i Mod 4) = 0) Then
                m_iRow += 1
            End If

            'Even cells hold the bit address, odd cells hold its value
            With GridShiftRegister
                ' Four bits per row, two cells each: i=5 gives row 1, cells 2 and 3. The grid
                ' needs at least 4 rows and 8 columns, and m_arrWord needs at least 16 slots.
                m_iIndex = i * 2 - m_iRow * 8 'to avoid the every word of 4th index is empty
                .Rows(m_iRow).Cells(m_iIndex).Value = "S" & i
                If CDbl(m_arrWord(i)) = 0 Then
                    m_Color = Color.Blue
                Else
                    m_Color = Color.Red
                End If

                .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(i)
                .Rows(m_iRow).Cells(m_iIndex + 1).Style.ForeColor = m_Color
            End With
        Next

InsertDB:
        If m_flgWriteToDB = False Then Exit Sub 'Do software poll
        If m_flgWriting = False Then Exit Sub 'if no recopy or no new day

        ' InsertDigital returns early on a lost port, so the disconnect is handled after it.
        InsertDigital(sDate, sTime, 896, 16, "ShiftRegister", 1)

        'In case COM x is disconnected while insert into DB instead of polling
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()

    End Sub

    Private Sub InsertDigital(ByVal sDate As String, ByVal sTime As String, _
         ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, _
         ByVal iLoopCount As Integer)

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iLoop As Integer
        Dim iLen As Integer

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub

        If (g_strErrMessage = "OK") AndAlso (_responseText <> "") Then
        Else
            'PLC need to be online
            GoTo DisDB
        End If

        GoTo InsertDB

DisDB:
        'When power on and after 1 successful polling, disconnect happen
        'Only the record of this station is marked offline
        m_sSql = "Update Main Set Status ='Disconnected' " & _
            "Where Date=? And Time=? And " & _
            "SNum=?"
        ' OleDb matches parameters by position, not by name, so the AddWithValue calls must follow
        ' the placeholder order. Nothing becomes an empty string.
        m_Command = New OleDbCommand(m_sSql, g_cnControl)
        m_Command.Parameters.AddWithValue("?", If(sDate, ""))
        m_Command.Parameters.AddWithValue("?", If(sTime, ""))
        m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
        ' A failed status update is ignored so the zero record is still inserted.
        Try : _rowsAffected = m_Command.ExecuteNonQuery
        Catch ex As Exception : End Try

        _responseText = ""
        ' Sixty-four zeros fill up to four 16-character chunks; for ShiftRegister only the first
        ' four characters are read.
        For i = 1 To 64 'nominal digital addr is 512 Till 575 and alarm addr is 768 till 831, total=64
            _responseText += "0"
        Next

InsertDB:
        'Each loop writes its 16 characters into its own table
        For iLoop = 1 To iLoopCount
            m_sInsert = ""

            If sTableName = "ShiftRegister" Then
                m_sTable = sTableName
                iLen = 1
            ElseIf sTableName = "DigitalFlag_" AndAlso iStartAddr = 640 Then
                ' VB evaluates + before &, so loop 1 writes to DigitalFlag_5.
                m_sTable = sTableName & iLoop + 4
                iLen = 4
            Else
                m_sTable = sTableName & iLoop
                iLen = 4
            End If

            ' Each loop takes its own 16 hex characters, read as iLen words of 4 characters (16
            ' bits) each.
            m_sTemp = Mid$(_responseText, ((iLoop - 1) * 16) + 1, 16) '64/4, 1 loop = 16 

            For j = 1 To iLen 'for OtherBit skip by fixing j=1 To 1 only; Else 1 To 4
                m_sWord = Mid$(m_sTemp, ((j - 1) * 4) + 1, 4)

                'Convert HEX to BIN --------------------------------------------
                WordPart1 = Mid$(m_sWord, 1, 2)
                WordPart2 = Mid$(m_sWord, 3, 2)
                'Just to convert HEXA to BINARY
                WordPart1 = HexToBin(WordPart1)
                WordPart1 = Reverse(WordPart1)
                WordPart2 = HexToBin(WordPart2)
                WordPart2 = Reverse(WordPart2)
                m_sWord = WordPart1 + WordPart2

                For k = 1 To Len(m_sWord)
                    'Last loop, must be nothing ending with "," before )"
                    If (j = iLen) AndAlso (k = Len(m_sWord)) Then
                        m_sInsert += Mid$(m_sWord, k, 1)
                    Else
                        m_sInsert += Mid$(m_sWord, k, 1) & ","
                    End If
                Next

            Next

            ' Bits go in as literal 0/1 values after date, time and SNum, so the table needs 3 +
            ' 16*iLen columns, e.g. 19 for ShiftRegister.
            m_sInsert = "Insert Into " & m_sTable & " Values(?,?,?," & m_sInsert & ")"

            m_Command = New OleDbCommand(m_sInsert, g_cnControl)
            m_Command.Parameters.AddWithValue("?", If(sDate, ""))
            m_Command.Parameters.AddWithValue("?", If(sTime, ""))
            m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
            Try
                _rowsAffected = m_Command.ExecuteNonQuery
            Catch ex As Exception
                ' A failed insert only shows the table name, and the next loop still runs.
                Status2.Text = "DB - " & sTableName
            End Try

        Next

    End Sub

#End Region

End Class
