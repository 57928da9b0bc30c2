' Polls 16 shift-register coils with Modbus function 01H, shows them on a grid and stores them in
' the database as one row of bits. DisplayMisc drives the flow. It reads coils at address 896 over
' TCP, RTU or ASCII and decodes the first 4 hex characters of Response into bits for
' GridShiftRegister. It then calls InsertDigital when both writing flags are set, and
' InsertDigital turns each 16-hex-character slice of Response into comma-separated bit values
' inserted with date, time and m_sSNum. Both methods share the form fields Response, HighBits,
' LowBits and m_sWord, so InsertDigital overwrites the display's decoding state, while
' SetGridDigitalDisplay only labels the digital grid's first column.
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    ' SUBROUTINE: SetGridDigitalDisplay
    ' Display Name of Address for Digital
    '----------------------------------------------------------------------
    Private Sub SetGridDigitalDisplay()
        ' Rows come in pairs per unit, Main then Ext.1 to Ext.7, with the background colour
        ' alternating per pair so neighbouring units stand apart; the grid must already hold at
        ' least 16 rows.
        With Me.GridDigitalDisplay
            'Main
            .Rows(0).Cells(0).Value = "Main"
            .Rows(0).Cells(0).Style.BackColor = Color.Lavender
            .Rows(1).Cells(0).Value = "Main"
            .Rows(1).Cells(0).Style.BackColor = Color.Lavender

            'Ext.1
            .Rows(2).Cells(0).Value = "Ext.1"
            .Rows(2).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(3).Cells(0).Value = "Ext.1"
            .Rows(3).Cells(0).Style.BackColor = Color.PaleGoldenrod

            'Ext.2
            .Rows(4).Cells(0).Value = "Ext.2"
            .Rows(4).Cells(0).Style.BackColor = Color.Lavender
            .Rows(5).Cells(0).Value = "Ext.2"
            .Rows(5).Cells(0).Style.BackColor = Color.Lavender

            'Ext.3
            .Rows(6).Cells(0).Value = "Ext.3"
            .Rows(6).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(7).Cells(0).Value = "Ext.3"
            .Rows(7).Cells(0).Style.BackColor = Color.PaleGoldenrod

            'Ext.4
            .Rows(8).Cells(0).Value = "Ext.4"
            .Rows(8).Cells(0).Style.BackColor = Color.Lavender
            .Rows(9).Cells(0).Value = "Ext.4"
            .Rows(9).Cells(0).Style.BackColor = Color.Lavender

            'Ext.5
            .Rows(10).Cells(0).Value = "Ext.5"
            .Rows(10).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(11).Cells(0).Value = "Ext.5"
            .Rows(11).Cells(0).Style.BackColor = Color.PaleGoldenrod

            'Ext.6
            .Rows(12).Cells(0).Value = "Ext.6"
            .Rows(12).Cells(0).Style.BackColor = Color.Lavender
            .Rows(13).Cells(0).Value = "Ext.6"
            .Rows(13).Cells(0).Style.BackColor = Color.Lavender

            'Ext.7
            .Rows(14).Cells(0).Value = "Ext.7"
            .Rows(14).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(15).Cells(0).Value = "Ext.7"
            .Rows(15).Cells(0).Style.BackColor = Color.PaleGoldenrod
        End With
        m_flgSetGridDigitalDisplay = True
    End Sub

    '----------------------------------------------------------------------
    ' SUBROUTINE: DisplayMisc
    '----------------------------------------------------------------------
    Public Sub DisplayMisc(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer)

        '--------------------------------------------------------------------------------
        'Shift Register
        '--------------------------------------------------------------------------------

        If Me.TimerMonitor.Enabled = False Then Exit Sub
        ' Polling runs only while DB writing is on or the shift-register option (10) is chosen,
        ' since otherwise nothing uses the result.
        If m_flgWriteToDB = False AndAlso m_iDigitalOption <> 10 Then Exit Sub

        ' Fixed coil range for the shift register, 16 bits starting at address 896, the same
        ' values passed to InsertDigital below.
        m_iDigitalAddr = 896
        m_iDigitalCount = 16

        Thread.Sleep(1)

        ' Once m_flgPollingErr is set, this method never clears it, so later calls skip the read
        ' and use the all-zero response until other code resets the flag.
        If m_flgPollingErr = False Then
            ' If UseTcp is false and f_sProtocol is neither RTU nor ASCII, Response keeps its
            ' previous value.
            If UseTcp = True Then
                Response = Modbus01H_TCP(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
            Else
                If f_sProtocol = "RTU" Then
                    Response = Modbus01H_RTU(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
                ElseIf f_sProtocol = "ASCII" Then
                    Response = Modbus01H_ASCII(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
                End If
            End If

            '輪詢失敗需歸零
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub
            ' A failed or empty read is replaced by 4 zero hex characters so all 16 displayed bits
            ' show 0; the disconnected case above leaves with no display or storage.
            If g_strErrMessage <> "OK" OrElse Response = "" Then
                m_flgPollingErr = True
                Response = "0000"
            End If
        Else
            m_flgPollingErr = True
            Response = "0000"
        End If

        '--------------------------------------------------------------------------------
        'Display Text 
        '--------------------------------------------------------------------------------

        '選擇到 ShiftRegister 才匯入資料
        If m_iDigitalOption = 10 Then
            m_iRow = -1

            ' Each byte of the first word is converted to 8 binary characters and reversed, then
            ' the high and low bytes are joined into a 16-character bit string indexed by coil.
            HighBits = Mid(Response, 1, 2)
            LowBits = Mid(Response, 3, 2)
            HighBits = HexToBin(HighBits)
            HighBits = Reverse(HighBits)
            LowBits = HexToBin(LowBits)
            LowBits = Reverse(LowBits)
            m_sWord = HighBits & LowBits

            For i As Integer = 0 To m_iDigitalCount - 1
                m_arrWord(i) = Mid(m_sWord, i + 1, 1)
                ' Four coils per grid row, with row = i \ 4 and column = 2 * (i Mod 4), the label
                ' in the even cell and the value in the next. For i = 5, row is 1 and index is 10
                ' - 8 = 2, so S5 goes in cell 2 and its bit in cell 3.
                If i Mod 4 = 0 Then m_iRow += 1
                With Me.GridShiftRegister
                    m_iIndex = (i * 2) - (m_iRow * 8)
                    .Rows(m_iRow).Cells(m_iIndex).Value = "S" & i
                    ' Clear bits are shown blue and set bits red.
                    If m_arrWord(i) = 0 Then
                        m_Color = Color.Blue
                    Else
                        m_Color = Color.Red
                    End If
                    .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(i)
                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.ForeColor = m_Color
                End With
            Next
        End If

        '--------------------------------------------------------------------------------
        ' Store Data from PLC to DB
        '--------------------------------------------------------------------------------

        If m_flgWriteToDB = False Then Exit Sub
        ' Storage needs both m_flgWriteToDB and m_flgWriting; option 10 alone only refreshes the
        ' display.
        If Not m_flgWriting Then Exit Sub

        'Insert data to table whether there is any data changed
        InsertDigital(sDate, sTime, 896, 16, "ShiftRegister", 1)

        '判斷是否丟失通訊
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()

    End Sub
    ''' <summary>
    ''' Writes iLoopCount rows, one per table, each from a 16-hex-character slice of Response;
    ''' ShiftRegister uses only the first word of its slice, other tables all four words.
    ''' </summary>
    Private Sub InsertDigital(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer)

        '處理錯誤訊息
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' On a lost COM port nothing is written, and DisplayMisc calls USBIsDisconnected
            ' afterwards.
            Exit Sub
        Else
            If g_strErrMessage <> "OK" OrElse Response = "" Then

                'Update Table Status
                m_sSql = "Update Main Set Status ='" & "Disconnected" & "' " & _
                         "Where Date=? And Time=? And SNum=?"
                m_Command = New OleDbCommand(m_sSql, g_cnControl)
                m_Command.Parameters.AddWithValue("@Date", sDate)
                m_Command.Parameters.AddWithValue("@Time", sTime)
                m_Command.Parameters.AddWithValue("@SNum", m_sSNum)
                Try
                    ' Errors from the status update are ignored so the zero-filled inserts below
                    ' still run.
                    RowsAffected = m_Command.ExecuteNonQuery
                Catch ex As Exception
                End Try

                Response = ""
                ' 64 zeros cover four tables of 16 hex characters each, so a failed read still
                ' inserts all-zero rows.
                For iZero As Integer = 1 To 64
                    Response = Response & "0"
                Next
            End If
        End If

        Dim iLen As Integer

        For i As Integer = 1 To iLoopCount

            '清空
            m_sInsert = ""

            ' ShiftRegister is used as is; DigitalFlag_ at 640 starts numbering at 5 and at 7000
            ' at 9, so i = 1 gives DigitalFlag_5 or DigitalFlag_9; any other name gets the bare
            ' loop number.
            If sTableName = "ShiftRegister" Then
                m_sTable = sTableName
                iLen = 1
            ElseIf sTableName = "DigitalFlag_" AndAlso iStartAddr = 640 Then
                m_sTable = sTableName & (i + 4)
                iLen = 4
            ElseIf sTableName = "DigitalFlag_" AndAlso iStartAddr = 7000 Then
                m_sTable = sTableName & (i + 8)
                iLen = 4
            Else
                m_sTable = sTableName & i
                iLen = 4
            End If

            '組合 (寫入/刪除) SQL 所需之欄位值
            m_sTemp = Mid(Response, ((i - 1) * 16) + 1, 16)
            ' Slice i starts at character (i - 1) * 16 + 1, so for i = 2 it covers characters 17
            ' to 32, split into 4-character words.
            For k As Integer = 1 To iLen
                m_sWord = Mid(m_sTemp, ((k - 1) * 4) + 1, 4)

                HighBits = Mid(m_sWord, 1, 2)
                LowBits = Mid(m_sWord, 3, 2)
                HighBits = HexToBin(HighBits)
                HighBits = Reverse(HighBits)
                LowBits = HexToBin(LowBits)
                LowBits = Reverse(LowBits)
                m_sWord = HighBits & LowBits

                For iBit As Integer = 1 To Len(m_sWord)
                    ' Every bit is followed by a comma except the last bit of the last word, so
                    ' ShiftRegister yields 16 values and other tables 64.
                    If k = iLen AndAlso iBit = Len(m_sWord) Then
                        m_sInsert = m_sInsert & Mid(m_sWord, iBit, 1)
                    Else
                        m_sInsert = m_sInsert & Mid(m_sWord, iBit, 1) & ","
                    End If
                Next
            Next

            '寫入
            m_sInsert = "Insert Into " & m_sTable & _
                        " Values(?,?,?," & m_sInsert & ")"
            ' OleDb binds ? markers by position, so Date, Time and SNum must be added in this
            ' order to fill the first three columns.
            m_Command = New OleDbCommand(m_sInsert, g_cnControl)
            m_Command.Parameters.AddWithValue("@Date", sDate)
            m_Command.Parameters.AddWithValue("@Time", sTime)
            m_Command.Parameters.AddWithValue("@SNum", m_sSNum)
            Try
                RowsAffected = m_Command.ExecuteNonQuery
            Catch ex As Exception
                ' The status shows the base table name, not the numbered one, and the loop goes on
                ' to the next table.
                Status2.Text = "DB - " & sTableName
            End Try

        Next
    End Sub

End Class
