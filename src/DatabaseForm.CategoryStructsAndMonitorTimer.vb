' Loads category lists from the CategoryPrimary and CategorySecondary tables into arrays, and runs
' the periodic monitor that polls a controller over Modbus RTU or ASCII. Each monitor tick first
' reads six registers from the controller and compares them with m_sSNum. On a mismatch it calls
' ForceToLeave, which stops the timers, deletes SerialNumber and Firmware rows that Main no longer
' references, and closes the form. Otherwise the tick refreshes the digital, analog, trend and
' function block displays in a fixed order, stops at the first disconnect, and then retunes its
' own interval to the measured cycle time. All queries share the g_cnControl connection.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class DatabaseForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' TimerMonitor_Tick compares this against "RTU" and "ASCII". Any other value skips the read,
	''' so the identifier check is skipped too.
	''' </summary>
	Public f_sProtocol As String
	Public f_iStation As Integer
	
	''' <summary>
	''' Set on each tick from g_strErrMessage, together with m_sConnect.
	''' </summary>
	Private m_flgPollingErr As Boolean
	
	''' <summary>
	''' Filled by InitialSubStruct, filtered by m_sSNum. It is Nothing when no rows match, so
	''' readers must check for Nothing before indexing.
	''' </summary>
	Private m_arrCateSub() As structSub
	''' <summary>
	''' Filled by InitialDBMainStruct for the serial number chosen in cboDBSNum. It is Nothing on an
	''' empty result.
	''' </summary>
	Private m_arrDBCateMain() As structMain
	Private m_arrDBCateSub() As structSub
	
	''' <summary>
	''' The expected identifier. TimerMonitor_Tick compares it with the controller's registers, and
	''' InitialSubStruct filters by it.
	''' </summary>
	Private m_sSNum As String
	
	Private m_sConnect As String
	
	Private m_sStatsMsg As String
	
	''' <summary>
	''' Shared by both delete loops in ForceToLeave. _rowsAffected receives each delete's count.
	''' </summary>
	Private m_Command As System.Data.OleDb.OleDbCommand
	Private m_sSql As String
	Private _rowsAffected As Integer
	
	Friend WithEvents MDesc As System.Windows.Forms.TextBox
	Friend WithEvents MainID As System.Windows.Forms.TextBox
	
	''' <summary>
	''' Builds the array with one element per row. ReDim Preserve to iCount leaves the final length
	''' equal to the row count, so 3 rows give indexes 0 to 2.
	''' </summary>
	Private Sub InitialSubStruct()
		Dim iCount As Integer
		Dim sSql As String
		Dim Command As OleDbCommand
		Dim dataReader As OleDbDataReader
		
		sSql = "Select MainID, SubID, SDesc From CategorySecondary Where SNum=? Order By MainID, SubID"
		
		Command = New OleDbCommand(sSql, g_cnControl)
		' A Nothing m_sSNum is sent as an empty string, so the parameter always carries a string.
		Command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
		dataReader = Command.ExecuteReader
		
		If dataReader.HasRows = True Then
			Do While dataReader.Read
				ReDim Preserve m_arrCateSub(iCount)
				m_arrCateSub(iCount).sMainID = dataReader("MainID").ToString
				m_arrCateSub(iCount).sSubID = dataReader("SubID").ToString
				m_arrCateSub(iCount).sDesc = dataReader("SDesc").ToString
				iCount = iCount + 1
			Loop
		Else
			m_arrCateSub = Nothing
		End If
		
		dataReader.Close()
	End Sub
	
	''' <summary>
	''' Works the same way as InitialSubStruct, but filters by the combo box text instead of
	''' m_sSNum.
	''' </summary>
	Private Sub InitialDBMainStruct()
		Dim iCount As Integer
		Dim sSql As String
		Dim Command As OleDbCommand
		Dim dataReader As OleDbDataReader
		
		sSql = "Select MainID, MDesc From CategoryPrimary Where SNum=? Order By MainID"
		
		Command = New OleDbCommand(sSql, g_cnControl)
		Command.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
		dataReader = Command.ExecuteReader
		
		If dataReader.HasRows = True Then
			Do While dataReader.Read
				ReDim Preserve m_arrDBCateMain(iCount)
				m_arrDBCateMain(iCount).sMainID = dataReader("MainID").ToString
				m_arrDBCateMain(iCount).sMDesc = dataReader("MDesc").ToString
				iCount = iCount + 1
			Loop
		Else
			m_arrDBCateMain = Nothing
		End If
		dataReader.Close()
	End Sub
	
	''' <summary>
	''' Uses the same query as InitialSubStruct, but takes its filter from cboDBSNum.Text and fills
	''' a separate array. The two arrays can therefore hold different serial numbers' rows.
	''' </summary>
	Private Sub InitialDBSubStruct()
		Dim iCount As Integer
		Dim sSql As String
		Dim Command As OleDbCommand
		Dim dataReader As OleDbDataReader
		
		sSql = "Select MainID, SubID, SDesc From CategorySecondary Where SNum=? Order By MainID, SubID"
		
		Command = New OleDbCommand(sSql, g_cnControl)
		Command.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
		dataReader = Command.ExecuteReader
		
		If dataReader.HasRows = True Then
			Do While dataReader.Read
				ReDim Preserve m_arrDBCateSub(iCount)
				m_arrDBCateSub(iCount).sMainID = dataReader("MainID").ToString
				m_arrDBCateSub(iCount).sSubID = dataReader("SubID").ToString
				m_arrDBCateSub(iCount).sDesc = dataReader("SDesc").ToString
				iCount = iCount + 1
			Loop
		Else
			m_arrDBCateSub = Nothing
		End If
		dataReader.Close()
	End Sub
	
	''' <summary>
	''' Runs when the controller identifier no longer matches. The timers stop first so no further
	''' tick polls while the tables are cleaned up and the form is closed.
	''' </summary>
	Private Sub ForceToLeave()
		Dim sSNumDB() As String
		Dim iIndex As Integer
		Dim Command As OleDbCommand
		Dim Command1 As OleDbCommand
		Dim dataReader As OleDbDataReader
		Dim dataReader1 As OleDbDataReader
		Dim sSql As String
		Dim sSql1 As String
		Dim iCount1 As Integer
		
		'disable controller monitor
		TimerDisplay.Enabled = False
		TimerMonitor.Enabled = False
		
		g_flgSignalFromController = False
		''''''''''''''
		'delete no used serial number in db
		''''''''''''''
		sSql = "Select * From SerialNumber"
		' The array starts with one slot even when the table is empty. iIndex, not UBound,
		' therefore records whether any row was read.
		ReDim sSNumDB(0)
		iIndex = -1
		Command = New OleDbCommand(sSql, g_cnControl)
		dataReader = Command.ExecuteReader
		Do While dataReader.Read
			iIndex = iIndex + 1
			ReDim Preserve sSNumDB(iIndex)
			sSNumDB(iIndex) = dataReader("SNum").ToString
		Loop
		dataReader.Close()
		
		
		' Without this guard, an empty table would loop once over the placeholder slot.
		If iIndex > -1 Then
			For iCount1 = 0 To UBound(sSNumDB)
				sSql1 = "Select SNum From Main Where SNum=?"
				
				Command1 = New OleDbCommand(sSql1, g_cnControl)
				Command1.Parameters.AddWithValue("@SNum", sSNumDB(iCount1))
				dataReader1 = Command1.ExecuteReader
				' A serial number with no matching Main row is deleted. A failed delete is ignored
				' and the loop moves on to the next number.
				If dataReader1.HasRows = False Then
					m_sSql = "Delete From SerialNumber Where SNum=?"
					m_Command = New OleDbCommand(m_sSql, g_cnControl)
					m_Command.Parameters.AddWithValue("@SNum", sSNumDB(iCount1))
					
					Try
						_rowsAffected = m_Command.ExecuteNonQuery()
					Catch Ex As Exception
					End Try
				End If
				dataReader1.Close()
			Next 
		End If
		
		''''''''''''''
		'delete no used firmware in db
		''''''''''''''
		ReDim sSNumDB(0)
		iIndex = -1
		' Repeats the cleanup for firmware. Here a Version value is kept only while some Main row
		' has it in its Firmware column.
		sSql = "Select * From Firmware"
		Command = New OleDbCommand(sSql, g_cnControl)
		dataReader = Command.ExecuteReader
		Do While dataReader.Read
			iIndex = iIndex + 1
			ReDim Preserve sSNumDB(iIndex)
			sSNumDB(iIndex) = dataReader("Version").ToString
		Loop
		dataReader.Close()
		
		If iIndex > -1 Then
			For iCount1 = 0 To UBound(sSNumDB)
				sSql1 = "Select Firmware From Main Where Firmware=?"
				
				Command1 = New OleDbCommand(sSql1, g_cnControl)
				Command1.Parameters.AddWithValue("@Firmware", sSNumDB(iCount1))
				dataReader1 = Command1.ExecuteReader
				If dataReader1.HasRows = False Then
					m_sSql = "Delete From Firmware Where Version=?"
					m_Command = New OleDbCommand(m_sSql, g_cnControl)
					m_Command.Parameters.AddWithValue("@Version", sSNumDB(iCount1))
					
					Try
						_rowsAffected = m_Command.ExecuteNonQuery()
					Catch Ex As Exception
					End Try
				End If
				dataReader1.Close()
			Next 
		End If
		
		' The form is disposed after ExitForm, so nothing on it should be touched after this call.
		ExitForm()
		
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' Called on every TimerMonitor interval. The order is: identifier check, status update,
	''' polling, display refresh, then interval tuning.
	''' </summary>
	Private Sub TimerMonitor_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerMonitor.Tick
		
		Dim lTimer1, lTimer2 As Long
		Dim lInterval As Long
		Dim sBuf As String = ""
		Dim sTime As String
		Dim sTemp As String
		
		Dim sPID As String
		Dim sSNum As String
		Dim sFW As String
		Dim sDate As String
		Dim sSeq As String
		
		Dim sMonth As String
		Dim sDay As String
		Dim sHour As String
		Dim sMinute As String
		Dim sSecond As String
		
		sTemp = ""
		
		' Any runtime error in the handler skips to the next statement, so a failed step does not
		' end the tick by itself.
		On Error Resume Next
		System.Threading.Thread.Sleep(1)
		
		'check serial number in DB and controller
		If f_sProtocol = "RTU" Then
			' Reads 6 registers from address 214 of the station. The returned text is cut into six
			' 4-character pieces below.
			sBuf = Modbus03H_RTU(f_iStation, 214, 6, False)
		ElseIf f_sProtocol = "ASCII" Then 
			sBuf = Modbus03H_ASCII(f_iStation, 214, 6, False)
		End If
		
		If Len(sBuf) > 0 Then
			sPID = Mid(sBuf, 1, 4)
			sSNum = Mid(sBuf, 5, 4)
			sFW = Mid(sBuf, 9, 4)
			sDate = Mid(sBuf, 13, 4)
			sSeq = Mid(sBuf, 17, 4)
			' sBuf is reused to hold the sixth piece.
			sBuf = Mid(sBuf, 21, 4)
			
			sTemp = sPID & sSNum & sFW & sDate & sSeq & sBuf
			' The joined string is six 4-character fields, 24 characters, the form m_sSNum is
			' stored in. The mismatch check runs only when m_sSNum has that same length.
			If Len(sTemp) = Len(m_sSNum) Then
				If sTemp <> m_sSNum Then
					' The timer is disabled before the modal MsgBox. Ticks still fire while the
					' box is open, and leaving it on would let more ticks run and show more boxes.
					TimerMonitor.Enabled = False
					MsgBox(LoadLangString("9043") & Space(6) & vbNewLine & LoadLangString("9045"), MsgBoxStyle.Exclamation, "ATC")
					ForceToLeave()
					Exit Sub
				End If
			End If
		End If
		
		' The status flag and connection text follow whatever error text the read left in
		' g_strErrMessage.
		If g_strErrMessage <> "OK" Then
			m_flgPollingErr = True
			m_sConnect = "Disconnected"
		Else
			m_flgPollingErr = False
			m_sConnect = "Polling"
		End If
		
		' The same disconnect test follows every polling step. The tick stops at the first step
		' that leaves this message.
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			Me.Cursor = Cursors.Default
			Exit Sub
		End If
		
		' DateTime ticks are 100 ns, so dividing by 10^4 gives milliseconds. lTimer2 uses the same
		' units.
		lTimer1 = Now.Ticks / (10 ^ 4)
		
		Dim dtNow As Date = Now
		sMonth = dtNow.Month
		' Pads to two digits, so month 3 becomes "03". Day, hour, minute and second are padded the
		' same way, giving yyyy-MM-dd and HH:mm:ss text.
		sMonth = IIf(Len(sMonth) = 2, sMonth, "0" & sMonth)
		
		sDay = dtNow.Day
		sDay = IIf(Len(sDay) = 2, sDay, "0" & sDay)
		sDate = dtNow.Year & "-" & sMonth & "-" & sDay
		
		sHour = Hour(dtNow)
		sHour = IIf(Len(sHour) = 2, sHour, "0" & sHour)
		sMinute = Minute(dtNow)
		sMinute = IIf(Len(sMinute) = 2, sMinute, "0" & sMinute)
		sSecond = Second(dtNow)
		sSecond = IIf(Len(sSecond) = 2, sSecond, "0" & sSecond)
		sTime = sHour & ":" & sMinute & ":" & sSecond
		
		m_flgWriting = False
		PollingController(sDate, sTime)
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			
			Exit Sub
		End If
		
		' The digital calls run in a fixed order. Their third and fourth arguments step through
		' adjacent ranges: 0+256=256, 256+128=384, 384+256=640, 640+256=896, which is where the
		' shift register call starts.
		DisplayDigitalGrid(sDate, sTime, 0, 256, "DigitalInput_", 4, 1, "I")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			
			Exit Sub
		End If
		
		DisplayDigitalGrid(sDate, sTime, 256, 128, "DigitalOutput_", 2, 2, "Q")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			Exit Sub
		End If
		
		DisplayDigitalGrid(sDate, sTime, 384, 256, "DigitalFlag_", 4, 7, "M")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			
			Exit Sub
		End If
		
		DisplayDigitalGrid(sDate, sTime, 640, 256, "DigitalFlag_", 4, 8, "M")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			
			Exit Sub
		End If
		
		DisplayMisc(sDate, sTime, 896, 16, "ShiftRegister", 1)
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			
			Exit Sub
		End If
		
		DisplayAnalogGrid(sDate, sTime, 500, 16, "AnalogInput", 1, 1, "AI")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			Exit Sub
		End If
		
		DisplayAnalogGrid(sDate, sTime, 564, 8, "AnalogOutput", 1, 2, "AQ")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			Exit Sub
		End If
		
		DisplayAnalogGrid(sDate, sTime, 596, 64, "AnalogFlag_", 4, 3, "AM")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			Exit Sub
		End If
		
		DisplayAnalogGrid(sDate, sTime, 852, 64, "AnalogFlag_", 4, 4, "AM")
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			Exit Sub
		End If
		
		GetRealTrendValue()
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			Exit Sub
		End If
		
		DisplayFunBlockGrid()
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			USBIsDisconnected()
			
			Exit Sub
		End If
		
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Me.Dispose()
			Exit Sub
		End If
		
		' Any error other than a disconnect ends the tick here. The interval is then not
		' recalculated, so it stays as it was.
		If g_strErrMessage <> "OK" Then
			Me.Cursor = Cursors.Default
			Exit Sub
		End If
		
		'cycle timer
		On Error Resume Next
		lTimer2 = Now.Ticks / (10 ^ 4)
		
		' Elapsed time plus 50 ms, capped at 5000. For example, a 300 ms cycle gives 350. If the
		' current interval is 200 (set from 100), the gap of 250 exceeds 50, so the interval becomes 450. Gaps of
		' 50 or less leave the interval alone, so it does not jitter every tick.
		lInterval = lTimer2 - lTimer1 + 50
		If lInterval > 5000 Then
			lInterval = 5000
		End If
		If Math.Abs(TimerMonitor.Interval - 100 - lInterval) > 50 Then
			TimerMonitor.Interval = lInterval + 100
		End If
		
		' Keeps the current interval as status text, for example "450 ms/cycle".
		m_sStatsMsg = TimerMonitor.Interval & " ms/cycle"
		
		Me.Cursor = Cursors.Default
	End Sub
End Class
