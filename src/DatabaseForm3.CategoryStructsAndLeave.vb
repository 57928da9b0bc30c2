' Loads primary and secondary category lists from the control database into form-level arrays and
' handles window minimize messages. Category rows come either for the form's own serial number or
' for the serial number chosen in the database combo box, each set into its own pair of arrays.
' ForceToLeave shuts the form down: it stops both timers, deletes SerialNumber and Firmware rows
' that no Main record references, and then closes and disposes the form. All queries share the
' connection g_cnControl.
Imports System.Data.OleDb

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Form Control"
    ''' <summary>
    ''' A position change with WParam 0 while this form is minimized restores it to Normal. A system
    ''' minimize command minimizes the MDI parent instead. The message is always passed to the base
    ''' handler afterwards, so both cases still get default processing.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_WINDOWPOSCHANGING And m.WParam = 0 Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        ElseIf m.Msg = WM_SYSCOMMAND And m.WParam = SC_MINIMIZE Then
            frmMainMDI.WindowState = FormWindowState.Minimized
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' The array grows by one element per row with ReDim Preserve, so 3 rows give indices 0 to 2,
    ''' in MainID order. An empty result sets the array to Nothing rather than leaving it with zero
    ''' length, so callers must test for Nothing. A null m_sSNum is sent as an empty string. OleDb
    ''' binds the ? placeholder by position, so the parameter name is not used for matching.
    ''' </summary>
    Private Sub InitialMainStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, MDesc From CategoryPrimary Where SNum=? Order By MainID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrCateMain(iIndex)
                m_arrCateMain(iIndex).sMainID = datareader("MainID").ToString
                m_arrCateMain(iIndex).sMDesc = datareader("MDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrCateMain = Nothing
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' Rows are ordered by MainID and then SubID, which keeps each main category's subcategories
    ''' next to each other in m_arrCateSub. No rows sets the array to Nothing.
    ''' </summary>
    Private Sub InitialSubStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, SubID, SDesc From CategorySecondary Where SNum=? Order By MainID, SubID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrCateSub(iIndex)
                m_arrCateSub(iIndex).sMainID = datareader("MainID").ToString
                m_arrCateSub(iIndex).sSubID = datareader("SubID").ToString
                m_arrCateSub(iIndex).sDesc = datareader("SDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrCateSub = Nothing
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' This works like InitialMainStruct, but the serial number comes from the text of cboDBSNum.
    ''' The result goes into the separate m_arrDBCateMain array, so the form's own category arrays
    ''' are not changed.
    ''' </summary>
    Private Sub InitialDBMainStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, MDesc From CategoryPrimary Where SNum=? Order By MainID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrDBCateMain(iIndex)
                m_arrDBCateMain(iIndex).sMainID = datareader("MainID").ToString
                m_arrDBCateMain(iIndex).sMDesc = datareader("MDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrDBCateMain = Nothing
        End If
        datareader.Close()
    End Sub

    Private Sub InitialDBSubStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, SubID, SDesc From CategorySecondary Where SNum=? Order By MainID, SubID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrDBCateSub(iIndex)
                m_arrDBCateSub(iIndex).sMainID = datareader("MainID").ToString
                m_arrDBCateSub(iIndex).sSubID = datareader("SubID").ToString
                m_arrDBCateSub(iIndex).sDesc = datareader("SDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrDBCateSub = Nothing
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' The timers are disabled and the controller signal flag is cleared before any database work
    ''' starts, so neither timer fires while records are being deleted.
    ''' </summary>
    Private Sub ForceToLeave()
        Dim Sql, arrData(0) As String
        ' iCT starts at -1 and arrData already has one element. If SerialNumber is empty, iCT
        ' stays -1 and the check below skips the loop, so the placeholder element is never used.
        Dim iCT As Integer = -1
        Dim Command As OleDbCommand
        Dim DataReader As OleDbDataReader
        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False
        g_flgSignalFromController = False

        Sql = "Select * From SerialNumber"
        Command = New OleDbCommand(Sql, g_cnControl)
        DataReader = Command.ExecuteReader
        While DataReader.Read
            iCT = iCT + 1
            ReDim Preserve arrData(iCT)
            arrData(iCT) = DataReader.Item("SNum").ToString
        End While
        DataReader.Close()

        If iCT > -1 Then
            For I As Integer = 0 To UBound(arrData)
                Sql = "Select SNum From Main Where SNum=?"
                Dim cmd As New OleDbCommand(Sql, g_cnControl)
                cmd.Parameters.AddWithValue("@SNum", arrData(I))
                Dim dar As OleDbDataReader = cmd.ExecuteReader

                ' A serial number with no Main row is deleted. Any exception from the delete is
                ' caught and ignored, and the loop moves on to the next value.
                If Not dar.HasRows Then
                    m_sSql = "Delete From SerialNumber Where SNum=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@SNum", arrData(I))
                    Try
                        RowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception
                    End Try
                End If
                dar.Close()
            Next
        End If

        ' ReDim without Preserve empties the array, and iCT is reset to -1 so the Firmware pass
        ' starts from the same state as the SerialNumber pass.
        ReDim arrData(0)
        iCT = -1
        Sql = "Select * From Firmware"
        Command = New OleDbCommand(Sql, g_cnControl)
        DataReader = Command.ExecuteReader
        While DataReader.Read
            iCT = iCT + 1
            ReDim Preserve arrData(iCT)
            arrData(iCT) = DataReader.Item("Version").ToString
        End While
        DataReader.Close()

        If iCT > -1 Then
            For I As Integer = 0 To UBound(arrData)
                Sql = "Select Firmware From Main Where Firmware=?"
                Dim cmd As New OleDbCommand(Sql, g_cnControl)
                cmd.Parameters.AddWithValue("@Firmware", arrData(I))
                Dim dar As OleDbDataReader = cmd.ExecuteReader

                If Not dar.HasRows Then
                    m_sSql = "Delete From Firmware Where Version=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@Version", arrData(I))
                    Try
                        RowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception
                    End Try
                End If
                dar.Close()
            Next
        End If

        ' The form is disposed only after both cleanup passes have finished and ExitForm has run.
        ExitForm()
        Me.Dispose()
    End Sub
#End Region
End Class
