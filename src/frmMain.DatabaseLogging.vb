' Logs monitored grid rows to a database on a timer and stops logging on request or after a failed
' insert. Each tick checks a shared write flag, then builds one parameterized insert per ticked
' grid row, using the open shared connection g_cnMonitorALL. The stop handler clears that flag,
' disables the timer and swaps the enabled buttons. The error path of the insert loop also calls
' the stop handler. A separate helper rebuilds a module name from a response string and compares
' it with m_sModuleType.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports WindowsApplication1.frmMain
Imports System.Threading
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "DB"

    ''' <summary>
    ''' Also called from the insert error path with cmdDBStop as sender, so it uses neither
    ''' argument; afterwards only the write button is enabled.
    ''' </summary>
    Private Sub cmdDBStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBStop.Click

        MenuItemRefresh.Enabled = True
        ToolbarRefresh.Enabled = True
        TimerInsertMonitor.Enabled = False
        m_flgWriteToDB = False
        cmdDBWrite.Enabled = True
        cmdDBStop.Enabled = False

    End Sub

    Private Sub cmdDBWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBWrite.Click

    End Sub

    Private Sub TimerInsertMonitor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerInsertMonitor.Tick

        ' The flag is read first, so a tick that fires after logging is stopped inserts nothing.
        If m_flgWriteToDB = False Then

            Exit Sub
        End If


        Dim nHour As String
        Dim nMinute As String
        Dim nSecond As String
        Dim nLongDate As String
        Dim sNow As Date

        Dim iRet As Integer
        Dim sSQL As String
        Dim ex As Exception
        Dim sUpperThresh As String
        Dim sLowerThresh As String
        Dim sThreshValue As String
        Dim sActualValue As String


        sNow = Now


        ' Each time part is padded to two digits, e.g. 9:05:07 gives "09", "05", "07" and so
        ' "09:05:07".
        nHour = Hour(sNow)
        nHour = IIf(Len(nHour) = 2, nHour, "0" + nHour)
        nMinute = Minute(sNow)
        nMinute = IIf(Len(nMinute) = 2, nMinute, "0" + nMinute)
        nSecond = Second(sNow)
        nSecond = IIf(Len(nSecond) = 2, nSecond, "0" + nSecond)
        nLongDate = nHour + ":" + nMinute + ":" + nSecond


        Dim I As Integer
        With Me.GridMonitorAll
            For I = 0 To .RowCount - 1
                ' Column 0 acts as a tick box, and only ticked rows are written.
                If Me.GridMonitorAll.Rows(I).Cells(0).Value = True Then
                    sActualValue = Me.GridMonitorAll.Rows(I).Cells(8).Value
                    sUpperThresh = Me.GridMonitorAll.Rows(I).Cells(11).Value
                    sLowerThresh = Me.GridMonitorAll.Rows(I).Cells(12).Value
                    sThreshValue = Me.GridMonitorAll.Rows(I).Cells(13).Value

                    ' The actual and threshold values lose their first two characters, e.g. a
                    ' six-character value keeps its rightmost four; empty values are left as they
                    ' are.
                    If Len(sActualValue) > 0 Then
                        sActualValue = Microsoft.VisualBasic.Right(sActualValue, Len(sActualValue) - 2)
                    End If

                    If Len(sUpperThresh) > 0 Then
                        sUpperThresh = Microsoft.VisualBasic.Right(sUpperThresh, Len(sUpperThresh) - 2)
                    End If

                    If Len(sLowerThresh) > 0 Then
                        sLowerThresh = Microsoft.VisualBasic.Right(sLowerThresh, Len(sLowerThresh) - 2)
                    End If

                    If Len(sThreshValue) > 0 Then
                        sThreshValue = Microsoft.VisualBasic.Right(sThreshValue, Len(sThreshValue) - 2)
                    End If


                    ' The sixteen placeholders are filled by position, so the order of the
                    ' AddWithValue calls must match the column order of Main: date, time, COM
                    ' port, cells 1-7, stripped actual value, cells 9-10, then the three stripped
                    ' threshold values.
                    sSQL = "Insert Into Main Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

                    ' A new command is created for each row and kept in m_Command.
                    m_Command = New OleDb.OleDbCommand(sSQL, g_cnMonitorALL)
                    m_Command.Parameters.AddWithValue("?", DateString)
                    m_Command.Parameters.AddWithValue("?", nLongDate)
                    m_Command.Parameters.AddWithValue("?", CStr(g_iCOMPort))
                    ' Joining with "" turns an empty cell value (Nothing) into an empty string.
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(1).Value)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(2).Value)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(3).Value)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(4).Value)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(5).Value)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(6).Value)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(7).Value)
                    m_Command.Parameters.AddWithValue("?", "" & sActualValue)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(9).Value)
                    m_Command.Parameters.AddWithValue("?", "" & Me.GridMonitorAll.Rows(I).Cells(10).Value)
                    m_Command.Parameters.AddWithValue("?", "" & sUpperThresh)
                    m_Command.Parameters.AddWithValue("?", "" & sLowerThresh)
                    m_Command.Parameters.AddWithValue("?", "" & sThreshValue)

                    ' A failed insert stops writing to the database and reports the error.
                    Try

                        iRet = m_Command.ExecuteNonQuery()

                    Catch ex
                        ' Exit Sub drops the rest of this tick's rows, while rows inserted earlier
                        ' in the loop stay written.
                        cmdDBStop_Click(cmdDBStop, EventArgs.Empty)
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try


                End If
            Next
        End With

    End Sub


#End Region


    ''' <summary>
    ''' The first four characters are kept as text, and characters 5-6 and 7-8 are read as hex codes
    ''' and turned into characters, where 00 adds nothing. For example, "ABCD4142" becomes "ABCD"
    ''' &amp; "A" &amp; "B" = "ABCDAB", and "ABCD4100" becomes "ABCDA".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sMod As String
        Dim sAddr As String
        Dim sID As String
        Dim nAddr As Integer
        Dim nID As Integer

        sMod = Mid(sRet, 1, 4)
        sAddr = Mid(sRet, 5, 2)
        sID = Mid(sRet, 7, 2)

        nAddr = Val("&H" & sAddr)
        nID = Val("&H" & sID)

        If nAddr = 0 Then
            sAddr = ""
        Else
            sAddr = Chr(nAddr)
        End If

        If nID = 0 Then
            sID = ""
        Else
            sID = Chr(nID)
        End If

        sMod = sMod & sAddr & sID

        ' Only an exact match with the stored module type returns True.
        If m_sModuleType = sMod Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If

    End Function


End Class
