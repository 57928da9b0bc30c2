Imports System.Reflection

''' <summary>The 5288 (DatabaseForm2) and 5388 (DatabaseForm3) controller database screens and the
''' historical pen picker frmSetPens, run on the UI thread against an .mdb of the OleDb stand-in.</summary>
Public Class Db5288Tests
    Private Const SNUM As String = "000100020003000400050006"
    Private Const ALL As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>A fresh database holding the category and pen tables, opened as g_cnControl.</summary>
    Private Shared Sub OpenDb()
        Dim sFile = IO.Path.Combine(IO.Path.GetTempPath(), "db5288_" & Guid.NewGuid().ToString("N") & ".mdb")
        IO.File.WriteAllBytes(sFile, New Byte() {})
        Dim cnType = GetType(DatabaseForm2).Assembly.GetType("System.Data.OleDb.OleDbConnection")
        Dim cn As Object = Activator.CreateInstance(cnType, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFile)
        cn.Open()
        WindowsApplication1.modOperation.g_cnControl = cn
        Sql("Create Table CategoryPrimary (SNum Text, MainID Text, MDesc Text)")
        Sql("Create Table CategorySecondary (SNum Text, MainID Text, SubID Text, SDesc Text)")
        Sql("Create Table TrendHist (SNum Text, Pen Text, sData Text)")
        For i = 1 To 8
            Sql("Insert Into TrendHist Values ('" & SNUM & "','Pen" & i & "','None')")
        Next
    End Sub

    Private Shared Function Sql(s As String) As Object
        Dim cmdType = GetType(DatabaseForm2).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        Dim cmd As Object = Activator.CreateInstance(cmdType, s, WindowsApplication1.modOperation.g_cnControl)
        If s.StartsWith("Select") Then Return cmd.ExecuteScalar()
        Return cmd.ExecuteNonQuery()
    End Function

    Private Shared Function Member(o As Object, name As String) As Object
        Dim p = o.GetType().GetProperty(name, ALL)
        If p IsNot Nothing Then Return p.GetValue(o)
        Return o.GetType().GetField(name, ALL).GetValue(o)
    End Function

    Private Shared Sub SetMember(o As Object, name As String, value As Object)
        o.GetType().GetField(name, ALL).SetValue(o, value)
    End Sub

    Private Shared Sub CallPrivate(o As Object, name As String, ParamArray args As Object())
        o.GetType().GetMethod(name, ALL).Invoke(o, args)
    End Sub

    <Fact>
    Public Sub SetPensSavesTheEightHistoricalPensAndShowsThemOnTheCallingScreen()
        Ui.Run(Sub()
                   OpenDb()
                   Dim db = WindowsApplication1.My.MyProject.Forms.DatabaseForm2
                   Dim dlg As New frmSetPens()
                   dlg.f_sFormName = db.Name
                   dlg.f_sSNum = SNUM
                   AddHandler dlg.Shown, Sub()
                                             Dim cbo = CType(dlg.Controls.Find("cboPen1", True)(0), ComboBox)
                                             cbo.SelectedItem = "AI"
                                             dlg.Controls.Find("txtPen1", True)(0).Text = "3"
                                             cbo = CType(dlg.Controls.Find("cboPen8", True)(0), ComboBox)
                                             cbo.SelectedItem = "AM"
                                             dlg.Controls.Find("txtPen8", True)(0).Text = "12"
                                             CType(Member(dlg, "cmdOK"), Button).PerformClick()
                                         End Sub
                   dlg.ShowDialog()
                   Assert.Equal("frmDB5288", db.Name)
                   Assert.Equal("AI3", Sql("Select sData From TrendHist Where Pen='Pen1'"))
                   Assert.Equal("AM12", Sql("Select sData From TrendHist Where Pen='Pen8'"))
                   Assert.Equal("None", Sql("Select sData From TrendHist Where Pen='Pen2'"))
                   Assert.Equal("AI3", CType(Member(db, "lblPen1"), Label).Text)
                   Assert.Equal("AM12", CType(Member(db, "lblPen8"), Label).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SetPensRefusesAnAnalogInputIndexAbove63()
        Ui.Run(Sub()
                   OpenDb()
                   Dim dlg As New frmSetPens()
                   dlg.f_sFormName = "frmDB5388"
                   dlg.f_sSNum = SNUM
                   Dim sItems As String = ""
                   AddHandler dlg.Shown, Sub()
                                             Dim cbo = CType(dlg.Controls.Find("cboPen2", True)(0), ComboBox)
                                             sItems = String.Join(",", cbo.Items.Cast(Of Object)())
                                             cbo.SelectedItem = "AI"
                                             dlg.Controls.Find("txtPen2", True)(0).Text = "64"
                                             ' The range message box is closed by a timer that ticks inside its modal loop.
                                             Dim t As New Timer With {.Interval = 200}
                                             AddHandler t.Tick, Sub()
                                                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                                        If f.GetType().Name.Contains("MessageBox") Then f.Close()
                                                                    Next
                                                                End Sub
                                             t.Start()
                                             CType(Member(dlg, "cmdOK"), Button).PerformClick()
                                             t.Dispose()
                                             dlg.Close()
                                         End Sub
                   dlg.ShowDialog()
                   Assert.Equal("None,AI,AQ,AM,RAM", sItems)
                   Assert.Equal("None", Sql("Select sData From TrendHist Where Pen='Pen2'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AddMainCategoryProposesTheFirstFreePrimaryId()
        Ui.Run(Sub()
                   OpenDb()
                   For Each id In {"0001", "0002", "0004"}
                       Sql("Insert Into CategoryPrimary Values ('" & SNUM & "','" & id & "','C" & id & "')")
                   Next
                   For Each db As Form In {CType(New DatabaseForm2(), Form), New DatabaseForm3()}
                       SetMember(db, "m_sSNum", SNUM)
                       SetMember(db, "m_sMainTableName", "CategoryPrimary")
                       SetMember(db, "m_objMainKey", Member(db, "MainID"))
                       CallPrivate(db, "btnAdd1_Click", db, EventArgs.Empty)
                       Assert.Equal("0003", CType(Member(db, "MainID"), TextBox).Text)
                       Assert.Equal("Add", Member(db, "m_sMainAction"))
                       Assert.False(CType(Member(db, "grpSubClass"), GroupBox).Enabled)
                       db.Dispose()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub CategoriesOfTheControllerLoadIntoTheCategoryLists()
        Ui.Run(Sub()
                   OpenDb()
                   Sql("Insert Into CategoryPrimary Values ('" & SNUM & "','0001','Pumps')")
                   Sql("Insert Into CategoryPrimary Values ('OTHER','0002','Fans')")
                   Sql("Insert Into CategorySecondary Values ('" & SNUM & "','0001','0001','Inlet')")
                   Dim db As New DatabaseForm2()
                   SetMember(db, "m_sSNum", SNUM)
                   CallPrivate(db, "InitialMainStruct")
                   CallPrivate(db, "InitialSubStruct")
                   Dim main = CType(Member(db, "m_arrCateMain"), Array)
                   Dim subs = CType(Member(db, "m_arrCateSub"), Array)
                   Assert.Equal(1, main.Length)
                   Assert.Equal("Pumps", Member(main.GetValue(0), "sMDesc"))
                   Assert.Equal("Inlet", Member(subs.GetValue(0), "sDesc"))
                   ' A serial number with no categories leaves the list empty (Nothing).
                   SetMember(db, "m_sSNum", "NONE")
                   CallPrivate(db, "InitialMainStruct")
                   Assert.Null(Member(db, "m_arrCateMain"))
                   db.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub TagBoxForcesUpperCaseThroughItsJoinedKeyPressHandler()
        Ui.Run(Sub()
                   For Each db As Form In {CType(New DatabaseForm2(), Form), New DatabaseForm3()}
                       Dim tags = CType(Member(db, "Tags"), TextBox)
                       Dim e As New KeyPressEventArgs("q"c)
                       GetType(Control).GetMethod("OnKeyPress", ALL).Invoke(tags, New Object() {e})
                       Assert.Equal("Q"c, e.KeyChar)
                       db.Dispose()
                   Next
               End Sub)
    End Sub
End Class
