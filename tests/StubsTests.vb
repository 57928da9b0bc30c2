Public Class StubsTests
    ''' <summary>The program's OleDb class of that name (System.Data has its own, so it is named by the program's assembly).</summary>
    Private Shared Function OleDb(ByVal sClass As String, ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(modOperation).Assembly.GetType("System.Data.OleDb." & sClass, True), args)
    End Function

    Private Shared Function StartupFile(ByVal sName As String) As String
        Return IO.Path.Combine(Application.StartupPath, sName)
    End Function

    <Fact>
    Public Sub StartOpensTheDatabasesAndCopiesTheirBackups()
        Ui.MainForm()
        Assert.True(modOperation.g_flgARAnalogFound)
        Assert.True(modOperation.g_flgARControllerFound)
        For Each sFile In {"ARAnalogBackup.mdb", "ARControllerBackup.mdb", "ARControllerBackup_53.mdb"}
            Assert.True(IO.File.Exists(StartupFile(sFile)), sFile)
        Next
    End Sub

    ''' <summary>The log query's count (Top 3001 over Date + Time Between ...) and the grid fill, on a
    ''' fresh copy of the controller template, through the program's DB helpers on g_cnControl.</summary>
    <Fact>
    Public Sub LogQueryCountsOnlyRowsInTheTimeRangeOfTheSerialNumber()
        Dim sCopy = IO.Path.Combine(IO.Path.GetTempPath(), "StubsTests_ARController.mdb")
        IO.File.Copy(StartupFile("ARControllerTemplate.mdb"), sCopy, True)
        Dim cnKept = modOperation.g_cnControl
        modOperation.g_cnControl = OleDb("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sCopy)
        Try
            modOperation.g_cnControl.Open()
            For Each row In {({"2026-12-01", "10:00:00", "A1"}), ({"2026-12-02", "10:00:00", "A1"}), ({"2026-12-02", "11:00:00", "B2"}), ({"2026-12-03", "10:00:00", "A1"})}
                Dim cmd As Object = OleDb("OleDbCommand", "Insert Into Main Values (?,?,'1','1.0',?,'1','Polling','9600,n,8,1','RTU','--','--','--'," &
                                            "20,'--','--','--',0,0,0,0,'--','--',0,0,0,0,0,0,0,'--','--','--','--','--','--','--','--','1')", modOperation.g_cnControl)
                cmd.Parameters.AddWithValue("?", row(0))
                cmd.Parameters.AddWithValue("?", row(1))
                cmd.Parameters.AddWithValue("?", row(2))
                cmd.ExecuteNonQuery()
            Next
            Dim sWhere = "Where Date + Time Between '2026-12-01' + '12:00:00' And '2026-12-03' + '09:00:00' And A.SNum='A1'"
            Assert.Equal(1, modDBFunction.gf_GetRowCount("Select Count(*) As RowCount From (Select Top 3001 Date From Main A " & sWhere & ")"))

            Dim dt As DataTable = Nothing, iRows As Integer
            Ui.Run(Sub()
                       Dim grid As New DataGridView
                       modDBFunction.gs_FillDataTable(dt, grid, "Select * From Main A " & sWhere & " Order By A.[Date] Desc, A.[Time] Desc, Protocol Desc, ID", iRows)
                   End Sub)
            Assert.Equal(1, iRows)
            Assert.Equal("2026-12-02", dt.Rows(0)("Date"))
        Finally
            modOperation.g_cnControl.Close()
            modOperation.g_cnControl = cnKept
        End Try
    End Sub
End Class
