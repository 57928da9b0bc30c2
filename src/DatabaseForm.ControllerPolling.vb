' Polls one controller over Modbus, in RTU or ASCII framing, and shows its status on the form.
' Each round reads a block of 42 holding registers as hex text and cuts it into 4-character words
' by fixed offset. It then reads four digital inputs. Finally, when database writing is on and the
' write interval has passed, it inserts one row into the Main, Digital_Joint and Analog_Joint
' tables. The m_ fields carry the parsed values from the parsing steps to the insert, and they are
' zeroed whenever the controller does not answer.
Imports System.Threading
Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used to size the wait, through Delay, before each Modbus request.
    ''' </summary>
    Public f_iBaudRate As Integer
    ''' <summary>
    ''' Not parsed here; it is stored unchanged in the eighth column of the Main insert.
    ''' </summary>
    Public f_sSettings As String

    ' Common variables
    Private m_iSystemOption As Integer
    ''' <summary>
    ''' Coil count for the digital-input read; set to 4 just before each read.
    ''' </summary>
    Private m_iDigitalCount As Integer
    Private m_iDigitalAddr As Integer

    ' Variables for Real-Time Data Query
    Private m_sWeekday As String
    ''' <summary>
    ''' The date and time strings are rebuilt on every successful read and shown as "Y/M/D  Wd" and
    ''' "hh:mm:ss". Only hour, minute and second are zero-padded.
    ''' </summary>
    Private m_sYear As String
    Private m_sMonth As String
    Private m_sDay As String
    Private m_sHour As String
    Private m_sMin As String
    Private m_sSec As String

    ''' <summary>
    ''' Set to -1 after a successful register read and not read anywhere in this method.
    ''' </summary>
    Private m_iRow As Integer
    ''' <summary>
    ''' Scratch words cut from the reply. WordPart3 holds two words joined high-first for 32-bit
    ''' values.
    ''' </summary>
    Private WordPart1 As String
    Private WordPart2 As String
    Private WordPart3 As String

    ''' <summary>
    ''' Minimum number of seconds between two database writes, compared against m_lngLastWrite.
    ''' </summary>
    Private m_iIntervalSecond As Integer

    ''' <summary>
    ''' Never assigned in this method; a Nothing value is written to the database as an empty
    ''' string.
    ''' </summary>
    Private m_sFirmware As String
    Private m_sRedunSelect As String
    Private m_iRedunSyncTime As Integer
    Private m_iRedunStatus As Integer
    Private m_iLCMCtrol As Integer
    Private m_iInterTemp As Integer
    Private m_iStatus1 As Integer
    Private m_iStatus2 As Integer
    Private m_iHistMinTemp As Integer
    Private m_iHistMaxTemp As Integer
    Private m_iProtectHighTemp As Integer
    Private m_iProtectLowTemp As Integer
    Private m_iControllerFault As Integer
    Private m_iScanCycleTime As Integer
    ''' <summary>
    ''' Not filled from the device reply here; this method only zeroes it on a failed read.
    ''' </summary>
    Private m_iUScanTime As Integer
    Private m_iPowerOnHour As Integer
    Private m_iPowerOnCount As Integer
    Private m_iDownloadNum As Integer

    ''' <summary>
    ''' When False, the method still polls for display if m_iSystemOption is nonzero, but it leaves
    ''' at L03_Writing without writing.
    ''' </summary>
    Private m_flgWriteToDB As Boolean
    ''' <summary>
    ''' Time of the last write attempt in whole seconds: Ticks / 10000 gives milliseconds, then /
    ''' 1000 gives seconds.
    ''' </summary>
    Private m_lngLastWrite As Long


    ''' <summary>
    ''' sDate and sTime are not checked; they become the first two columns of every row inserted.
    ''' </summary>
    Private Sub PollingController(ByVal sDate As String, ByVal sTime As String)
        Dim sSerialReply As String
        Dim sSNumPart6 As String
        Dim sSNumPart1 As String
        Dim sSNumPart2 As String
        Dim sSNumPart3 As String
        Dim sSNumPart4 As String
        Dim sSNumPart5 As String

        Dim lngNow As Long
        Dim ex As Exception

        Dim i As Integer

        ' The whole round, reads included, only runs when something will use the data: database
        ' logging, or a nonzero system option.
        If m_flgWriteToDB OrElse m_iSystemOption <> 0 Then

            '*** Sleep to wait for the data from the external device ***'
            Thread.Sleep(Delay(f_iBaudRate) * 2)

            '***************************************************************'
            '***********  System Status                          ***********'
            '***************************************************************'
            If m_flgPollingErr Then
                ' While the error flag from an earlier round is set, the register read is skipped
                ' and control goes straight to the disconnected reset.
                GoTo ContinueToGetData
            End If

            ' RTU Mode:
            If f_sProtocol = "RTU" Then
                ' 42 registers starting at address 220 give 168 hex characters, four per register.
                ' Register n (counting from 0) starts at character 1 + 4n, so character 41 is
                ' register 10, which is address 230.
                _responseText = Modbus03H_RTU(f_iStation, 220, 42, False)
            ElseIf f_sProtocol = "ASCII" Then
                _responseText = Modbus03H_ASCII(f_iStation, 220, 42, False)
            End If
            ' COM Port is disconnected:
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                ' A lost COM port ends the round before any field is reset or any row is written.
                Exit Sub
            End If
            ' No Response or no any return value:
            If g_strErrMessage <> "OK" OrElse _responseText = "" Then
' Both a failed read and the GoTo above land here. Every value is zeroed so that a logged row
' reads as disconnected, and m_flgReadSerialNum is set so the serial number is read again once the
' controller answers.
ContinueToGetData:
                m_flgPollingErr = True
                m_sConnect = "Disconnected"
                m_iInterTemp = 0
                m_sRedunSelect = "--"
                m_iRedunSyncTime = 0
                m_iRedunStatus = 0
                m_iStatus1 = 0
                m_iStatus2 = 0
                m_iHistMinTemp = 0
                m_iHistMaxTemp = 0
                m_iProtectHighTemp = 0
                m_iProtectLowTemp = 0
                m_iLCMCtrol = 0
                m_iControllerFault = 0
                m_iScanCycleTime = 0
                m_iUScanTime = 0
                m_iPowerOnHour = 0
                m_iPowerOnCount = 0
                m_iDownloadNum = 0

                m_flgReadSerialNum = True
                ' Skips all parsing and display; if logging is on, the zeroed values are written
                ' on the normal interval.
                GoTo L03_Writing
            Else
                m_iRow = -1
            End If

            '***************************************************************'
            '***********  Serial Number                          ***********'
            '***************************************************************'
            ' Read Serial Number (for the 1st time or reconnected after disconnected):
            If m_flgReadSerialNum = True Then
                ' Cleared first so that a protocol other than RTU or ASCII gives an empty serial
                ' number rather than a stale one.
                sSerialReply = ""
                ' RTU Mode:
                If f_sProtocol = "RTU" Then
                    ' Six registers from address 214 give 24 hex characters.
                    sSerialReply = Modbus03H_RTU(f_iStation, 214, 6, False)
                ElseIf f_sProtocol = "ASCII" Then
                    sSerialReply = Modbus03H_ASCII(f_iStation, 214, 6, False)
                End If

                ' The six 4-character slices rejoin to the first 24 characters of the reply. A
                ' short or empty reply just gives a shorter serial, because Mid returns "" past
                ' the end.
                sSNumPart1 = Mid(sSerialReply, 1, 4)
                sSNumPart2 = Mid(sSerialReply, 5, 4)
                sSNumPart3 = Mid(sSerialReply, 9, 4)
                sSNumPart4 = Mid(sSerialReply, 13, 4)
                sSNumPart5 = Mid(sSerialReply, 17, 4)
                sSNumPart6 = Mid(sSerialReply, 21, 4)
                m_sSNum = sSNumPart1 & sSNumPart2 & sSNumPart3 & sSNumPart4 & sSNumPart5 & sSNumPart6
                lblSerialNumber.Text = m_sSNum
                m_flgReadSerialNum = False
            End If

            '****************************************************************'
            '***********   RTC Related                              *********'
            '****************************************************************'
            ' Redundancy Select
            WordPart1 = Mid(_responseText, 1, 4)
            ' Any value other than 0 to 2 leaves both the label and m_sRedunSelect as they were in
            ' the previous round.
            Select Case WordPart1
                Case "0000"
                    lblRedunSelect.Text = "None"
                    m_sRedunSelect = "None"
                Case "0001"
                    lblRedunSelect.Text = "Master"
                    m_sRedunSelect = "Master"
                Case "0002"
                    lblRedunSelect.Text = "Slave"
                    m_sRedunSelect = "Slave"
            End Select

            ' Sync Modbus Message Interval
            WordPart1 = Mid(_responseText, 5, 4)
            WordPart2 = Mid(_responseText, 9, 4)
            ' The 32-bit interval is stored low word first, so the two words are swapped before
            ' parsing. For example, "0010" and "0000" become "00000010", which is 16.
            WordPart3 = WordPart2 & WordPart1
            ' IIf evaluates both branches, so Val runs even when the value is "FFFFFFFF" and the
            ' label shows "--".
            lblRedunSyncTime.Text = CType(IIf(WordPart3 = "FFFFFFFF", "--", Val("&H" & WordPart3)), String)
            m_iRedunSyncTime = Val("&H" & WordPart3)


            '****************************************************************'
            '***********   Real Time - Temperature                  *********'
            '****************************************************************'
            'Controller Current LCM Control (Bytes 15 & 16):
            WordPart1 = Mid(_responseText, 13, 4)
            lblLCMCtrol.Text = CType(Val("&H" & WordPart1), String)
            m_iLCMCtrol = Val("&H" & WordPart1)

            'Internal Temp Protection (Bytes 17 & 18): (Unique) Sign & 16-bit value
            WordPart1 = Mid(_responseText, 17, 4)
            ' GetSignedNumber is used only for the temperature words; the other words go through
            ' Val as unsigned hex.
            lblInterTemp.Text = CType(GetSignedNumber(WordPart1), String) & " °C"
            m_iInterTemp = GetSignedNumber(WordPart1)

            'Controller Current Faults (Bytes 19 & 20): 16-bit value
            WordPart1 = Mid(_responseText, 21, 4)
            lblControllerFault.Text = CType(Val("&H" & WordPart1), String)
            m_iControllerFault = Val("&H" & WordPart1)

            'LCM Status 1 (Bytes 21 & 22):        16-bit Hex
            WordPart1 = Mid(_responseText, 25, 4)
            lblStatus1.Text = CStr(Val("&H" & WordPart1))
            m_iStatus1 = Val("&H" & WordPart1)

            'LCM Status 2 (Bytes 23 & 24):        16-bit Hex
            WordPart2 = Mid(_responseText, 29, 4)
            lblStatus2.Text = CStr(Val("&H" & WordPart2))
            m_iStatus2 = Val("&H" & WordPart2)

            'Scan Cycle Time (Bytes 25 & 26): 16-bit Unsigned Integer
            WordPart1 = Mid(_responseText, 33, 4)
            lblScanCycleTime.Text = CType(Val("&H" & WordPart1), String)
            m_iScanCycleTime = Val("&H" & WordPart1)

            '****************************************************************'
            '***********   Common Counter - Redundancy System       *********'
            '****************************************************************'
            ' Redundancy Status:
            WordPart1 = Mid(_responseText, 37, 4)
            ' This field is parsed as hex text like the other registers: "0012" gives 18.
            lblRedunStatus.Text = CType(Val("&H" & WordPart1), String)
            m_iRedunStatus = Val("&H" & WordPart1)

            ' Power On Hour:
            WordPart1 = Mid(_responseText, 41, 4)
            lblPowerOnHour.Text = CType(Val("&H" & WordPart1), String)
            m_iPowerOnHour = Val("&H" & WordPart1)


            '****************************************************************'
            '***********   Common Counter - Serial Communication    *********'
            '****************************************************************'
            ' Comm. Port reception: (1st and 2nd Bytes of error(or total))
            ' Comm. Port Receive Ratio:
            For i = 0 To GridCommRatio.RowCount - 1
                ' Each grid row takes two registers, 8 characters, starting at character 45, so
                ' row 0 reads characters 45 and 49 and row 1 reads 53 and 57. With 8 rows the last
                ' pair is at 101 and 105, just before the download number at 109.
                WordPart1 = Mid(_responseText, 45 + i * 8, 4)
                WordPart2 = Mid(_responseText, 49 + i * 8, 4)
                ' Column 0 is left untouched; columns 1 and 2 receive the two counts as numbers.
                GridCommRatio.Rows(i).Cells(1).Value = Val("&H" & WordPart1)
                GridCommRatio.Rows(i).Cells(2).Value = Val("&H" & WordPart2)
            Next i


            '****************************************************************'
            '***********   Common Counter - Memory Usage Counter    *********'
            '****************************************************************'
            ' Download Number:
            WordPart1 = Mid(_responseText, 109, 4)
            lblDownloadNum.Text = CType(Val("&H" & WordPart1), String)
            m_iDownloadNum = Val("&H" & WordPart1)


            '****************************************************************'
            '***********   Content "History of Temperature"         *********'
            '****************************************************************'
            ' Historical Minimum Temperature: Sign & 16-bit Value
            WordPart1 = Mid(_responseText, 113, 4)
            lblHistMinTemp.Text = CType(GetSignedNumber(WordPart1), String) & " °C"
            m_iHistMinTemp = GetSignedNumber(WordPart1)

            ' Historical Maximum Temperature: Sign & 16-bit Value
            WordPart1 = Mid(_responseText, 117, 4)
            lblHistMaxTemp.Text = CType(GetSignedNumber(WordPart1), String) & " °C"
            m_iHistMaxTemp = GetSignedNumber(WordPart1)

            '****************************************************************'
            '***********   Content "Temperature Settings"           *********'
            '****************************************************************'
            ' Protected High Temperature Limit in °C: Sign & 16-bit Value
            WordPart1 = Mid(_responseText, 121, 4)
            ' "FFFF" marks an unset limit and is shown as "--  °C". The field still receives the
            ' signed value of "FFFF" for the database.
            lblProtectHighTemp.Text = CType(IIf(WordPart1 = "FFFF", "--  ", CType(GetSignedNumber(WordPart1), String) & " ") & "°"c & "C", String)
            m_iProtectHighTemp = GetSignedNumber(WordPart1)

            ' Protected Low Temperature Limit in °C: Sign & 16-bit Value
            WordPart1 = Mid(_responseText, 125, 4)
            lblProtectLowTemp.Text = CType(IIf(WordPart1 = "FFFF", "--  ", CType(GetSignedNumber(WordPart1), String) & " ") & "°"c & "C", String)
            m_iProtectLowTemp = GetSignedNumber(WordPart1)

            '****************************************************************'
            '***********   Content "POWER ON Counter"               *********'
            '****************************************************************'
            ' POWER ON Counter:
            WordPart1 = Mid(_responseText, 129, 4)
            WordPart2 = Mid(_responseText, 133, 4)
            ' A 32-bit counter, low word first, swapped the same way as the sync interval.
            WordPart3 = WordPart2 & WordPart1
            lblPowerOnCount.Text = CType(Val("&H" & WordPart3), String)
            m_iPowerOnCount = Val("&H" & WordPart3)

            '****************************************************************'
            '***********   Content "Calender"                       *********'
            '****************************************************************'
            WordPart1 = Mid(_responseText, 141, 4)
            ' Characters 137 to 140 are skipped. A weekday code outside 0 to 6 keeps the previous
            ' round's name.
            Select Case WordPart1
                Case "0000"
                    m_sWeekday = "Sun"
                Case "0001"
                    m_sWeekday = "Mon"
                Case "0002"
                    m_sWeekday = "Tue"
                Case "0003"
                    m_sWeekday = "Wed"
                Case "0004"
                    m_sWeekday = "Thu"
                Case "0005"
                    m_sWeekday = "Fri"
                Case "0006"
                    m_sWeekday = "Sat"
            End Select

            ' Year, month and day are plain decimal strings without padding, for example "0007"
            ' gives "7".
            m_sYear = CStr(Val("&H" & Mid(_responseText, 145, 4)))         ' Year
            m_sMonth = CStr(Val("&H" & Mid(_responseText, 149, 4)))        ' Month
            m_sDay = CStr(Val("&H" & Mid(_responseText, 153, 4)))          ' Day
            'Weekday byte is _responseText[141~144]

            '****************************************************************'
            '***********   Content "Time"                           *********'
            '****************************************************************'
            WordPart1 = Mid(_responseText, 159, 2)
            WordPart1 = CStr(Val("&H" & WordPart1))
            ' Pads single digits, so 5 becomes "05".
            m_sHour = CType(IIf(Len(WordPart1) = 2, WordPart1, "0" & WordPart1), String)

            WordPart1 = Mid(_responseText, 163, 2)
            WordPart1 = CStr(Val("&H" & WordPart1))
            m_sMin = CType(IIf(Len(WordPart1) = 2, WordPart1, "0" & WordPart1), String)

            WordPart1 = Mid(_responseText, 167, 2)
            WordPart1 = CStr(Val("&H" & WordPart1))
            m_sSec = CType(IIf(Len(WordPart1) = 2, WordPart1, "0" & WordPart1), String)

            '------------------------------------------------
            'Show the data on the real-timed data display:
            lblDate.Text = m_sYear & "/" & m_sMonth & "/" & m_sDay & "  " & _
                           m_sWeekday
            lblTime.Text = m_sHour & ":" & _
                           m_sMin & ":" & _
                           m_sSec

            '***************************************************************'
            '***********  Read Analog & Digital Input Values     ***********'
            '***************************************************************'
            '***********   Digital Input (DI)                       *********'
            '***************************************************************'
            m_iDigitalAddr = 912
            m_iDigitalCount = 4

            '*** Sleep to wait for the data from the external device ***'
            '------------------------------------------------------------------------------------------
            Thread.Sleep(Delay(f_iBaudRate) * 2)
            'Read Slave Digital status
            If f_sProtocol = "RTU" Then
                _responseText = Modbus01H_RTU(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
            ElseIf f_sProtocol = "ASCII" Then
                _responseText = Modbus01H_ASCII(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
            End If

            ' No Response or no any return value:
            If g_strErrMessage <> "OK" OrElse _responseText = "" Then
                m_sConnect = "Disconnected"
                m_iInterTemp = 0
                m_sRedunSelect = "--"
                m_iRedunSyncTime = 0
                m_iRedunStatus = 0
                m_iStatus1 = 0
                m_iStatus2 = 0
                m_iHistMinTemp = 0
                m_iHistMaxTemp = 0
                m_iProtectHighTemp = 0
                m_iProtectLowTemp = 0
                m_iLCMCtrol = 0
                m_iControllerFault = 0
                m_iScanCycleTime = 0
                m_iUScanTime = 0
                m_iPowerOnHour = 0
                m_iPowerOnCount = 0
                m_iDownloadNum = 0
            Else
                ' The hex reply is turned into a bit string and reversed, and its first character
                ' is taken as the scan-time overflow flag.
                _responseText = HexToBin(_responseText)
                _responseText = Reverse(_responseText)
                ' Scan Time Overflow Flag
                lblScanTimeFlag.Text = Mid(_responseText, 1, 1)
                ' "0" shows in blue and any other digit in red. CDbl requires the character to be
                ' numeric.
                If CDbl(Mid(_responseText, 1, 1)) = 0 Then
                    lblScanTimeFlag.ForeColor = System.Drawing.Color.Blue
                Else
                    lblScanTimeFlag.ForeColor = System.Drawing.Color.Red
                End If
            End If


            '----------------------------------------------------------------------------------------
            '---------------------------------------------------------------
            ' Check the Interval between each writing:
L03_Writing:
            ' Has to finish writing:
            If m_flgWriteToDB = False Then
                ' Reached both after a full read and directly from the disconnected path, so a
                ' missing controller is still logged when logging is on.
                Exit Sub
            End If

            ' Skip this round of writing if it's still writing buffer into ACCESS or hasn't reached the Interval Time yet:
            If m_flgResetWriting = False Then
                lngNow = Now.Ticks / 10000
                lngNow = lngNow / 1000
                ' With an interval of 10, a last write at second 1000 and now at 1009, 9 < 10, so
                ' this round is skipped; at 1010 it writes.
                If lngNow - m_lngLastWrite < m_iIntervalSecond Then
                    Exit Sub
                End If
            End If

            '******************************************************************'
            '**            Start to Write to Database                        **'
            '******************************************************************'
            'Write parameters into database:
            m_sSql = "Insert Into Main Values (?,?,?,?,?,?,?,?,?,'--','--','--'," & _
                                        "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?," & _
                                        "'--','--','--','--','--','--','--','--','1')"

            m_Command = New OleDbCommand(m_sSql, g_cnControl)
            For Each oValue As Object In New Object() {sDate, sTime, CStr(g_iCOMPort), _
                                        m_sFirmware, m_sSNum, _
                                        CStr(f_iStation), _
                                        m_sConnect, f_sSettings, f_sProtocol, _
                                        m_iInterTemp, _
                                        m_sRedunSelect, _
                                        m_iRedunSyncTime, _
                                        m_iRedunStatus, _
                                        m_iStatus1, _
                                        m_iStatus2, _
                                        m_iHistMinTemp, _
                                        m_iHistMaxTemp, _
                                        m_iProtectHighTemp, _
                                        m_iProtectLowTemp, _
                                        m_iLCMCtrol, _
                                        m_iControllerFault, _
                                        m_iScanCycleTime, _
                                        m_iUScanTime, _
                                        m_iPowerOnHour, _
                                        m_iPowerOnCount, _
                                        m_iDownloadNum}
                ' If() turns a Nothing field, such as an unassigned m_sFirmware, into "" so that
                ' AddWithValue gets a value; the boxed integers are never Nothing.
                m_Command.Parameters.AddWithValue("?", If(oValue, ""))
            Next

            Try
                ' The write time is recorded before executing, so a failing insert still waits a
                ' full interval before the next attempt.
                m_lngLastWrite = Now.Ticks / 10000
                m_lngLastWrite = m_lngLastWrite / 1000
                m_flgResetWriting = False
                ' Set here and not cleared in this method.
                m_flgWriting = True

                _rowsAffected = m_Command.ExecuteNonQuery

                'Insert the content into the specified Table in DB file:
                ' Common Digital Input:
                m_sSql = "Insert Into Digital_Joint Values (?,?,?)"
                m_Command = New OleDbCommand(m_sSql, g_cnControl)
                For Each oValue As Object In New Object() {sDate, sTime, m_sSNum}
                    m_Command.Parameters.AddWithValue("?", If(oValue, ""))
                Next
                _rowsAffected = m_Command.ExecuteNonQuery

                ' Common Analog Input:
                m_sSql = "Insert Into Analog_Joint Values (?,?,?)"
                m_Command = New OleDbCommand(m_sSql, g_cnControl)
                For Each oValue As Object In New Object() {sDate, sTime, m_sSNum}
                    m_Command.Parameters.AddWithValue("?", If(oValue, ""))
                Next
                _rowsAffected = m_Command.ExecuteNonQuery

            Catch ex
                ' Any failure in the three inserts lands here: later inserts are skipped and only
                ' the status text changes, with no retry until the next interval.
                Status2.Text = "DB - SystemInfo"
            End Try

        End If


    End Sub

End Class
