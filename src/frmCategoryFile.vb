' Lets the user pick a serial number stored in a separate Jet database file and copy that serial
' number's category, tag-name and trend settings into the control database under the current
' serial number. Load opens the file and keeps the connection in m_BackupConnection, then fills
' cboSNum with the serial numbers whose mType matches f_sType. OK asks for confirmation, deletes
' the CategoryPrimary rows for f_sNum through g_cnControl, then reads each source table from the
' file and inserts or updates the matching rows for f_sNum. Callers set f_sFileName, f_sType,
' f_sNum and f_sFormName before showing the form, and f_sFormName decides which database form is
' flagged for refresh.
Imports System.Data.OleDb

Public Class frmCategoryFile
    ' ◎ Form
    Public f_sFormName As String

    ' ◎ SNum
    Public f_sNum As String
    ''' <summary>
    ''' Filters the SerialNumber table by mType, so only serial numbers of this type are offered as
    ''' a source.
    ''' </summary>
    Public f_sType As String

    ''' <summary>
    ''' Full path of the source database; the part after the last backslash is shown in the title
    ''' bar and in messages.
    ''' </summary>
    Public f_sFileName As String
    ''' <summary>
    ''' Opened in Load and kept open across the user's choice, so OK reads every source table over
    ''' this one connection.
    ''' </summary>
    Private m_BackupConnection As OleDbConnection
    Private m_BackupCommand As OleDbCommand
    Private m_BackupReader As OleDbDataReader
    ''' <summary>
    ''' Commands built on this field always target g_cnControl, the destination, while the m_Backup
    ''' fields read the file.
    ''' </summary>
    Dim myCommand As OleDb.OleDbCommand
    Dim myReader As OleDb.OleDbDataReader

    Private Sub frmCategoryFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The last element is the bare file name, e.g. "C:\data\b.mdb" splits to three parts and
        ' s(2) = "b.mdb"; a path without backslashes yields the whole string.
        Dim s() As String = Split(f_sFileName, "\")

        Me.Size = New Size(410, 250)

        lblSNum.Location = New Point(37, 66)
        lblSNum.Font = g_fFontA9
        lblSNum.Text = LoadLangString("0132")

        cboSNum.SetBounds(126, 62, 230, 23)
        cboSNum.Font = g_fFontA9

        cmdOK.SetBounds(110, 135, 64, 28)
        cmdOK.Font = g_fFontA9
        cmdOK.Text = g_strCmdOK

        cmdCancel.SetBounds(233, 135, 64, 28)
        cmdCancel.Font = g_fFontA9
        cmdCancel.Text = g_strCmdCancel

        Me.Text = " " + LoadLangString("9061") + " - " + s(UBound(s))


        Try
            ' The Jet 4.0 provider is used, so the file must be a database that this provider can
            ' open.
            Dim strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + f_sFileName
            m_BackupConnection = New OleDbConnection(strConnection)
            m_BackupConnection.Open()

        Catch ex As Exception
            ' If the file cannot be opened, the form closes before any query runs.
            MsgBox(LoadLangString("9002") + " " + s(UBound(s)) + Space(6), vbCritical, "ATC")
            Me.Close()
            Exit Sub
        End Try

        Dim strSelect As String = "Select SNum From SerialNumber Where mType=? Order By SNum"

        Try
            m_BackupCommand = New OleDbCommand(strSelect, m_BackupConnection)
            ' Appending "" turns a Nothing f_sType into an empty string, so the parameter always
            ' gets a string value.
            m_BackupCommand.Parameters.AddWithValue("?", f_sType & "")
            m_BackupReader = m_BackupCommand.ExecuteReader()
            ' A file with no serial numbers of this type leaves nothing to copy from, so the form
            ' reports it and closes.
            If m_BackupReader.HasRows = False Then
                MsgBox(LoadLangString("9062") + " " + s(UBound(s)) + " " + LoadLangString("9063") + Space(6), vbInformation, "ATC")
                Me.Close()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(LoadLangString("9062") + " " + s(UBound(s)) + " " + LoadLangString("9064") + Space(6), vbCritical, "ATC")
            Me.Close()
            Exit Sub
        End Try

        cboSNum.Items.Clear()
        ' The forward-only reader adds the items in SNum order, as the query sorts them.
        While m_BackupReader.Read()
            cboSNum.Items.Add(m_BackupReader("SNum"))
        End While

        m_BackupReader.Close()


        If cboSNum.Items.Count > 0 Then
            ' The first serial number is preselected, so OK has a source even if the user never
            ' opens the list.
            cboSNum.Text = cboSNum.Items(0).ToString()
        Else
            cboSNum.Text = ""
        End If

        cboSNum.SelectionLength = 0
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim myResult As Integer

        ' Answering No returns before anything in either database is changed.
        myResult = MsgBox(LoadLangString("9065") + Space(6) + vbCrLf + LoadLangString("9009"), vbQuestion + vbYesNo, "ATC")
        If myResult = vbNo Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        Dim strDelete As String
        ' The existing primary categories of the target are removed before the copy, so the
        ' inserts below replace them. If this delete fails, the method stops and nothing else is
        ' copied.
        strDelete = "Delete From CategoryPrimary Where SNum=?"
        myCommand = New OleDbCommand(strDelete, g_cnControl)
        myCommand.Parameters.AddWithValue("?", f_sNum & "")

        Try
            myResult = myCommand.ExecuteNonQuery()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End Try


        Dim strSelect As String
        strSelect = "Select * From CategoryPrimary Where SNum=?"

        m_BackupCommand = New OleDbCommand(strSelect, m_BackupConnection)
        ' The source serial number is the combo's current text, which the key handlers below keep
        ' from being typed into.
        m_BackupCommand.Parameters.AddWithValue("?", cboSNum.Text)
        m_BackupReader = m_BackupCommand.ExecuteReader()

        Dim strInsert As String
        While m_BackupReader.Read()
            ' The values are positional, so their order must match the table's columns: the target
            ' serial number comes first, followed by MainID and MDesc from the source row.
            strInsert = "Insert Into CategoryPrimary Values(?, ?, ?)"

            myCommand = New OleDbCommand(strInsert, g_cnControl)
            myCommand.Parameters.AddWithValue("?", f_sNum & "")
            myCommand.Parameters.AddWithValue("?", m_BackupReader("MainID").ToString())
            myCommand.Parameters.AddWithValue("?", m_BackupReader("MDesc").ToString())

            Try
                myResult = myCommand.ExecuteNonQuery()
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
                m_BackupReader.Close()
                m_BackupConnection.Close()
                Exit Sub
            End Try
        End While
        m_BackupReader.Close()

        strSelect = "Select * From CategorySecondary Where SNum=?"

        m_BackupCommand = New OleDbCommand(strSelect, m_BackupConnection)
        m_BackupCommand.Parameters.AddWithValue("?", cboSNum.Text)
        m_BackupReader = m_BackupCommand.ExecuteReader()

        While m_BackupReader.Read()
            ' Secondary categories are inserted under f_sNum with MainID, SubID and SDesc copied
            ' from the source row.
            strInsert = "Insert Into CategorySecondary Values(?, ?, ?, ?)"

            myCommand = New OleDbCommand(strInsert, g_cnControl)
            myCommand.Parameters.AddWithValue("?", f_sNum & "")
            myCommand.Parameters.AddWithValue("?", m_BackupReader("MainID").ToString())
            myCommand.Parameters.AddWithValue("?", m_BackupReader("SubID").ToString())
            myCommand.Parameters.AddWithValue("?", m_BackupReader("SDesc").ToString())

            Try
                myResult = myCommand.ExecuteNonQuery()
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
                m_BackupReader.Close()
                m_BackupConnection.Close()
                Exit Sub
            End Try
        End While
        m_BackupReader.Close()


        ' TagName rows are not inserted here. Existing target rows are matched on serial number
        ' and Index and then updated.
        strSelect = "Select * From TagName Where SNum=? Order By Index"

        m_BackupCommand = New OleDbCommand(strSelect, m_BackupConnection)
        m_BackupCommand.Parameters.AddWithValue("?", cboSNum.Text)
        m_BackupReader = m_BackupCommand.ExecuteReader()

        Dim strUpdate As String
        While m_BackupReader.Read()
            ' Source tags with an empty Category are skipped, so the target keeps its own Category
            ' and sAlias for those indexes.
            If m_BackupReader("Category").ToString() <> "" Then
                strUpdate = "Update TagName Set Category=?, " &
                                               "sAlias=? " &
                                               "Where sNum=? And Index=?"

                myCommand = New OleDbCommand(strUpdate, g_cnControl)
                myCommand.Parameters.AddWithValue("?", m_BackupReader("Category").ToString())
                myCommand.Parameters.AddWithValue("?", m_BackupReader("sAlias").ToString())
                myCommand.Parameters.AddWithValue("?", f_sNum & "")
                ' Index is passed as the raw field value rather than as a string, so it keeps the
                ' column's type for the match.
                myCommand.Parameters.AddWithValue("?", m_BackupReader("Index"))

                Try
                    myResult = myCommand.ExecuteNonQuery()
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
                    m_BackupReader.Close()
                    m_BackupConnection.Close()
                    Exit Sub
                End Try
            End If
        End While
        m_BackupReader.Close()


        ' Each pen's sData is copied onto the target row with the same Pen. A pen that is missing
        ' in the target updates zero rows and raises no error.
        strSelect = "Select * From TrendHist Where SNum=? Order By Pen"

        m_BackupCommand = New OleDbCommand(strSelect, m_BackupConnection)
        m_BackupCommand.Parameters.AddWithValue("?", cboSNum.Text)
        m_BackupReader = m_BackupCommand.ExecuteReader()

        While m_BackupReader.Read()
            strUpdate = "Update TrendHist Set sData=? " &
                                             "Where SNum=? And Pen=?"

            myCommand = New OleDbCommand(strUpdate, g_cnControl)
            myCommand.Parameters.AddWithValue("?", m_BackupReader("SData").ToString())
            myCommand.Parameters.AddWithValue("?", f_sNum & "")
            myCommand.Parameters.AddWithValue("?", m_BackupReader("Pen").ToString())

            Try
                Me.Cursor = Cursors.Default

                myResult = myCommand.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
                m_BackupReader.Close()
                m_BackupConnection.Close()
                Exit Sub
            End Try
        End While
        m_BackupReader.Close()


        strSelect = "Select * From TrendRealtime Where SNum=? Order By Pen"

        m_BackupCommand = New OleDbCommand(strSelect, m_BackupConnection)
        m_BackupCommand.Parameters.AddWithValue("?", cboSNum.Text)
        m_BackupReader = m_BackupCommand.ExecuteReader()

        While m_BackupReader.Read()
            ' Along with sData, the realtime limits iMax, iHigh and iLow are copied as raw field
            ' values, so their numeric types are kept.
            strUpdate = "Update TrendRealtime Set sData=?, " &
                                                 "iMax=?," &
                                                 "iHigh=?," &
                                                 "iLow=? " &
                                                 "Where SNum=? And Pen=?"

            myCommand = New OleDbCommand(strUpdate, g_cnControl)
            myCommand.Parameters.AddWithValue("?", m_BackupReader("SData").ToString())
            myCommand.Parameters.AddWithValue("?", m_BackupReader("iMax"))
            myCommand.Parameters.AddWithValue("?", m_BackupReader("iHigh"))
            myCommand.Parameters.AddWithValue("?", m_BackupReader("iLow"))
            myCommand.Parameters.AddWithValue("?", f_sNum & "")
            myCommand.Parameters.AddWithValue("?", m_BackupReader("Pen").ToString())

            Try
                Me.Cursor = Cursors.Default

                myResult = myCommand.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
                m_BackupReader.Close()
                m_BackupConnection.Close()
                Exit Sub
            End Try
        End While
        m_BackupReader.Close()

        ' Only the first form name that matches sets a flag. For example, a name containing "5288"
        ' flags DatabaseForm2, and a name with none of the three numbers flags no form for
        ' refresh.
        If InStr(f_sFormName, "1188") > 0 Then
            DatabaseForm.f_flgRefreshDB1188 = True
        ElseIf InStr(f_sFormName, "5288") > 0 Then
            DatabaseForm2.f_flgRefreshDB1188 = True
        ElseIf InStr(f_sFormName, "5388") > 0 Then
            DatabaseForm3.f_flgRefreshDB1188 = True
        End If

        ' The source file is released only after every table has been processed, and Dispose then
        ' closes the form.
        m_BackupConnection.Close()
        m_BackupConnection = Nothing
        m_BackupCommand = Nothing
        m_BackupReader = Nothing

        Me.Cursor = Cursors.Default

        Me.Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel releases the source file without changing the control database.
        m_BackupConnection.Close()
        m_BackupConnection = Nothing
        m_BackupCommand = Nothing
        m_BackupReader = Nothing
        Me.Dispose()
    End Sub

    Private Sub cboSNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSNum.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Marking Delete as handled keeps the key from clearing or editing the selected serial
            ' number.
            e.Handled = True
        End If
    End Sub

    Private Sub cboSNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSNum.KeyPress
        ' Every typed character is replaced with ChrW(0), so the text cannot be typed in and can
        ' only come from the list.
        e.KeyChar = ChrW(0)
    End Sub
End Class
