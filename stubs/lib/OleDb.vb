' Stand-in for System.Data.OleDb with the Microsoft.Jet.OLEDB.4.0 provider, because Mono's
' System.Data.OleDb throws NotImplementedException (even from an OleDbConnection's finalizer, which
' ends the process) and Jet exists only on Windows. A type in the compiled source wins over the
' referenced System.Data one, so these classes take the place of Mono's. Each .mdb file here is an
' SQLite database (made by the build from src/Schema/*.sql), opened through Mono.Data.Sqlite.
' The Jet SQL the program sends is run as written, translated on the way:
'   positional ? parameters (bound in order, names ignored, as Jet does) -> @p1, @p2, ...
'   Select [Distinct] Top n ...        -> Select [Distinct] ... Limit n (at the end of that Select)
'   text + text (a text column, a text literal or a String parameter on either side) -> ||
'   True / False                       -> 1 / 0          (Where False gives the empty table)
'   Delete From Main A Where ...       -> Delete From Main As A Where ...
'   Union Select 3 beside a text column -> Union Select '3' (Jet unites them as text)
'   the reserved word Index as a name  -> [Index]
' The connection string's Data Source=...\x.mdb has its backslashes mapped to '/' (SQLite does not
' see MONO_IOMAP) and, when the exact name is absent, the file is found case-insensitively, as on
' Windows. Only the members the program calls are here.
Imports Mono.Data.Sqlite
Imports System.Text

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly m_sConnectionString As String
        Private m_Sqlite As SqliteConnection
        Private m_TextColumns As HashSet(Of String)

        Public Sub New(ByVal connectionString As String)
            m_sConnectionString = connectionString
        End Sub

        Friend ReadOnly Property State() As ConnectionState
            Get
                If m_Sqlite Is Nothing Then Return ConnectionState.Closed
                Return m_Sqlite.State
            End Get
        End Property

        ''' <summary>The file named by Data Source, with '\' mapped to '/'.</summary>
        Friend ReadOnly Property DataSource() As String
            Get
                For Each sPart As String In m_sConnectionString.Split(";"c)
                    Dim i As Integer = sPart.IndexOf("="c)
                    If i > 0 AndAlso String.Equals(sPart.Substring(0, i).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return sPart.Substring(i + 1).Trim().Trim(""""c).Replace("\"c, "/"c)
                    End If
                Next
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' Opens the file. A missing file or a file that is not a database throws, as Jet does.
        ''' </summary>
        Public Sub Open()
            If State <> ConnectionState.Closed Then Throw New InvalidOperationException("The connection is already open.")
            Dim sFile As String = FindFile(DataSource)
            If sFile Is Nothing Then Throw New OleDbException("Could not find file '" & DataSource & "'.")
            Dim cn As New SqliteConnection("Data Source=" & sFile & ";Version=3;FailIfMissing=True;Default Timeout=30")
            cn.Open()
            Try
                ' Jet honours an .mdb's relationships: the schema's foreign keys cascade deletes.
                Using cmd As New SqliteCommand("Pragma foreign_keys=On", cn)
                    cmd.ExecuteNonQuery()
                End Using
                ' Reads the table list, which fails on a file that is not a database, and notes the
                ' text columns for the translation of +.
                Dim cols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                Dim tables As New List(Of String)
                Using cmd As New SqliteCommand("Select name From sqlite_master Where type='table'", cn)
                    Using rd As SqliteDataReader = cmd.ExecuteReader()
                        While rd.Read()
                            tables.Add(rd.GetString(0))
                        End While
                    End Using
                End Using
                For Each sTable As String In tables
                    Using cmd As New SqliteCommand("Pragma table_info([" & sTable & "])", cn)
                        Using rd As SqliteDataReader = cmd.ExecuteReader()
                            While rd.Read()
                                Dim sType As String = Convert.ToString(rd("type")).ToUpperInvariant()
                                If sType.Contains("CHAR") OrElse sType.Contains("TEXT") OrElse sType.Contains("MEMO") Then cols.Add(Convert.ToString(rd("name")))
                            End While
                        End Using
                    End Using
                Next
                m_TextColumns = cols
            Catch ex As SqliteException
                cn.Close()
                Throw New OleDbException("Unrecognized database format '" & sFile & "'.", ex)
            End Try
            m_Sqlite = cn
        End Sub

        Private Shared Function FindFile(ByVal sPath As String) As String
            If sPath = "" Then Return Nothing
            If IO.File.Exists(sPath) Then Return sPath
            Dim sDir As String = IO.Path.GetDirectoryName(sPath)
            If sDir = "" Then sDir = "."
            If Not IO.Directory.Exists(sDir) Then Return Nothing
            Dim sName As String = IO.Path.GetFileName(sPath)
            For Each f As String In IO.Directory.GetFiles(sDir)
                If String.Equals(IO.Path.GetFileName(f), sName, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Nothing
        End Function

        Public Sub Close()
            If m_Sqlite IsNot Nothing Then
                m_Sqlite.Close()
                m_Sqlite.Dispose()
                m_Sqlite = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Friend ReadOnly Property Sqlite() As SqliteConnection
            Get
                If m_Sqlite Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
                Return m_Sqlite
            End Get
        End Property

        Friend Function IsTextColumn(ByVal sName As String) As Boolean
            Return m_TextColumns IsNot Nothing AndAlso m_TextColumns.Contains(sName)
        End Function
    End Class

    Public Class OleDbException
        Inherits Data.Common.DbException
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class OleDbParameter
        Public ParameterName As String
        Public Value As Object
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly m_List As New List(Of OleDbParameter)

        ''' <summary>Adds a parameter; Jet binds parameters by position, so the name is only kept.</summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter
            p.ParameterName = parameterName
            p.Value = value
            m_List.Add(p)
            Return p
        End Function

        Friend ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Default Friend ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return m_List(index)
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Private m_sCommandText As String = ""
        Private m_Connection As OleDbConnection
        Private ReadOnly m_Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            m_sCommandText = cmdText
            m_Connection = connection
        End Sub

        Public Property CommandText() As String
            Get
                Return m_sCommandText
            End Get
            Set(ByVal value As String)
                m_sCommandText = value
            End Set
        End Property

        Public Property Connection() As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd As SqliteCommand = ToSqlite()
            Return New OleDbDataReader(cmd, cmd.ExecuteReader())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>The SQLite command for this Jet command: the SQL translated, the values bound in order.</summary>
        Friend Function ToSqlite() As SqliteCommand
            If m_Connection Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            Dim cn As SqliteConnection = m_Connection.Sqlite
            Dim values As New List(Of Object)
            For i As Integer = 0 To m_Parameters.Count - 1
                values.Add(m_Parameters(i).Value)
            Next
            Dim iUsed As Integer
            Dim sSql As String = JetSql.Translate(m_sCommandText, values, AddressOf m_Connection.IsTextColumn, iUsed)
            If iUsed > values.Count Then Throw New OleDbException("No value given for one or more required parameters.")
            Dim cmd As New SqliteCommand(sSql, cn)
            For i As Integer = 0 To iUsed - 1
                Dim v As Object = values(i)
                If v Is Nothing Then v = DBNull.Value
                cmd.Parameters.Add(New SqliteParameter("@p" & (i + 1), v))
            Next
            Return cmd
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly m_Command As SqliteCommand
        Private ReadOnly m_Reader As SqliteDataReader

        Friend Sub New(ByVal cmd As SqliteCommand, ByVal rd As SqliteDataReader)
            m_Command = cmd
            m_Reader = rd
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return m_Reader.GetValue(m_Reader.GetOrdinal(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return m_Reader.GetValue(ordinal)
            End Get
        End Property

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return m_Reader.HasRows
            End Get
        End Property

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return m_Reader.FieldCount
            End Get
        End Property

        Public Function Read() As Boolean
            Return m_Reader.Read()
        End Function

        Public Sub Close()
            If Not m_Reader.IsClosed Then m_Reader.Close()
            m_Command.Dispose()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly m_Select As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            m_Select = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>Fills (or creates) the table srcTable of dataSet with the rows of the select.</summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using cmd As SqliteCommand = m_Select.ToSqlite()
                Using da As New SqliteDataAdapter(cmd)
                    Return da.Fill(dataSet, srcTable)
                End Using
            End Using
        End Function
    End Class

    ''' <summary>Translates the Jet SQL the program sends into SQLite's dialect (see the top of this file).</summary>
    Friend Module JetSql

        Private Enum Kind
            Space
            Text        ' 'literal'
            Name        ' word or [bracketed name]
            Number
            Param       ' ?
            Symbol
        End Enum

        Private Class Token
            Public K As Kind
            Public S As String
            Public Sub New(ByVal k As Kind, ByVal s As String)
                Me.K = k
                Me.S = s
            End Sub
        End Class

        Private Function Tokenize(ByVal sql As String) As List(Of Token)
            Dim list As New List(Of Token)
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If Char.IsWhiteSpace(c) Then
                    While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                    list.Add(New Token(Kind.Space, sql.Substring(i, j - i)))
                ElseIf c = "'"c OrElse c = """"c Then
                    ' A quoted literal; a doubled quote stands for one. Jet takes "..." as text too.
                    While j < sql.Length
                        If sql(j) = c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        j += 1
                    End While
                    If j >= sql.Length Then Throw New OleDbException("Syntax error in string in query expression '" & sql.Substring(i) & "'.")
                    Dim sBody As String = sql.Substring(i + 1, j - i - 1).Replace(New String(c, 2), c)
                    list.Add(New Token(Kind.Text, "'" & sBody.Replace("'", "''") & "'"))
                    j += 1
                ElseIf c = "["c Then
                    j = sql.IndexOf("]"c, i)
                    If j < 0 Then Throw New OleDbException("Invalid bracketing of name '" & sql.Substring(i) & "'.")
                    j += 1
                    list.Add(New Token(Kind.Name, sql.Substring(i, j - i)))
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c) : j += 1 : End While
                    list.Add(New Token(Kind.Name, sql.Substring(i, j - i)))
                ElseIf Char.IsDigit(c) Then
                    While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                    list.Add(New Token(Kind.Number, sql.Substring(i, j - i)))
                ElseIf c = "?"c Then
                    list.Add(New Token(Kind.Param, "?"))
                ElseIf (c = "<"c OrElse c = ">"c OrElse c = "!"c) AndAlso j < sql.Length AndAlso (sql(j) = "="c OrElse sql(j) = ">"c) Then
                    j += 1
                    list.Add(New Token(Kind.Symbol, sql.Substring(i, 2)))
                Else
                    list.Add(New Token(Kind.Symbol, c.ToString()))
                End If
                i = j
            End While
            Return list
        End Function

        Private Function IsWord(ByVal t As Token, ByVal sWord As String) As Boolean
            Return t IsNot Nothing AndAlso t.K = Kind.Name AndAlso String.Equals(t.S, sWord, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>The index of the next token after i that is not white space, or -1.</summary>
        Private Function NextSolid(ByVal list As List(Of Token), ByVal i As Integer) As Integer
            For j As Integer = i + 1 To list.Count - 1
                If list(j).K <> Kind.Space Then Return j
            Next
            Return -1
        End Function

        Private Function PrevSolid(ByVal list As List(Of Token), ByVal i As Integer) As Integer
            For j As Integer = i - 1 To 0 Step -1
                If list(j).K <> Kind.Space Then Return j
            Next
            Return -1
        End Function

        ''' <summary>Is the first column of the Select before the Union at index u a text column?</summary>
        Private Function UnionedColumnIsText(ByVal list As List(Of Token), ByVal u As Integer, ByVal isTextColumn As Func(Of String, Boolean)) As Boolean
            Dim iDepth As Integer = 0
            For j As Integer = u - 1 To 0 Step -1
                If list(j).S = ")" Then iDepth += 1
                If list(j).S = "(" Then iDepth -= 1
                If iDepth < 0 Then Return False
                If iDepth = 0 AndAlso IsWord(list(j), "Select") Then
                    Dim q As Integer = NextSolid(list, j)
                    If q >= 0 AndAlso IsWord(list(q), "Distinct") Then q = NextSolid(list, q)
                    Return q >= 0 AndAlso list(q).K = Kind.Name AndAlso isTextColumn(list(q).S.Trim("["c, "]"c))
                End If
            Next
            Return False
        End Function

        ''' <param name="values">The parameter values in order; a String value makes its ? a text operand.</param>
        ''' <param name="isTextColumn">Tells whether a column name is a text column of the database.</param>
        ''' <param name="iParams">Returns how many ? the SQL holds.</param>
        Public Function Translate(ByVal sql As String, ByVal values As List(Of Object), ByVal isTextColumn As Func(Of String, Boolean), ByRef iParams As Integer) As String
            Dim list As List(Of Token) = Tokenize(sql)
            Dim paramIndex As New Dictionary(Of Token, Integer)
            iParams = 0
            For Each t As Token In list
                If t.K = Kind.Param Then
                    paramIndex(t) = iParams
                    iParams += 1
                End If
            Next

            ' Is the operand at token index k (one side of a +) text?
            Dim isText As Func(Of Integer, Boolean) =
                Function(k As Integer) As Boolean
                    If k < 0 Then Return False
                    Dim t As Token = list(k)
                    Select Case t.K
                        Case Kind.Text
                            Return True
                        Case Kind.Param
                            Dim n As Integer = paramIndex(t)
                            Return n < values.Count AndAlso TypeOf values(n) Is String
                        Case Kind.Name
                            Return isTextColumn(t.S.Trim("["c, "]"c))
                    End Select
                    Return False
                End Function

            ' Limits of Top n, keyed by the depth of parentheses of their Select.
            Dim limits As New Dictionary(Of Integer, String)
            Dim sb As New StringBuilder
            Dim depth As Integer = 0
            Dim i As Integer = 0
            While i < list.Count
                Dim t As Token = list(i)
                Dim sOut As String = t.S
                Select Case t.K
                    Case Kind.Param
                        sOut = "@p" & (paramIndex(t) + 1)
                    Case Kind.Number
                        ' Union Select 3 From ... beside a text column: Jet unites them as text, so
                        ' 3 and '3' are one row.
                        Dim p As Integer = PrevSolid(list, i)
                        If p >= 0 AndAlso IsWord(list(p), "Select") AndAlso IsWord(list(Math.Max(0, PrevSolid(list, p))), "Union") AndAlso UnionedColumnIsText(list, PrevSolid(list, p), isTextColumn) Then
                            sOut = "'" & t.S & "'"
                        End If
                    Case Kind.Symbol
                        If t.S = "(" Then
                            depth += 1
                        ElseIf t.S = ")" Then
                            If limits.ContainsKey(depth) Then
                                sb.Append(" Limit ").Append(limits(depth))
                                limits.Remove(depth)
                            End If
                            depth -= 1
                        ElseIf t.S = "+" Then
                            Dim p As Integer = PrevSolid(list, i), q As Integer = NextSolid(list, i)
                            ' For a qualified name (A.Date) the column is the part after the dot.
                            Dim d As Integer = If(q >= 0, NextSolid(list, q), -1)
                            If q >= 0 AndAlso list(q).K = Kind.Name AndAlso d >= 0 AndAlso list(d).S = "." Then q = NextSolid(list, d)
                            If isText(p) OrElse isText(q) Then sOut = "||"
                        ElseIf t.S = ";" Then
                            If limits.ContainsKey(depth) Then
                                sb.Append(" Limit ").Append(limits(depth))
                                limits.Remove(depth)
                            End If
                        End If
                    Case Kind.Name
                        Dim p As Integer = PrevSolid(list, i)
                        Dim bQualified As Boolean = p >= 0 AndAlso list(p).S = "."
                        If IsWord(t, "Top") AndAlso Not bQualified AndAlso p >= 0 AndAlso (IsWord(list(p), "Select") OrElse IsWord(list(p), "Distinct") OrElse IsWord(list(p), "DistinctRow")) Then
                            Dim q As Integer = NextSolid(list, i)
                            If q < 0 OrElse list(q).K <> Kind.Number Then Throw New OleDbException("The SELECT statement includes a reserved word or an argument name that is misspelled or missing, or the punctuation is incorrect.")
                            limits(depth) = list(q).S
                            i = q + 1
                            Continue While
                        ElseIf IsWord(t, "DistinctRow") Then
                            sOut = "Distinct"
                        ElseIf IsWord(t, "True") AndAlso Not bQualified Then
                            sOut = "1"
                        ElseIf IsWord(t, "False") AndAlso Not bQualified Then
                            sOut = "0"
                        ElseIf IsWord(t, "Index") Then
                            sOut = "[" & t.S & "]"
                        ElseIf p >= 0 AndAlso IsWord(list(p), "From") Then
                            ' Delete From <table> <alias> Where: SQLite wants As before the alias.
                            Dim pp As Integer = PrevSolid(list, p)
                            Dim q As Integer = NextSolid(list, i)
                            If pp >= 0 AndAlso IsWord(list(pp), "Delete") AndAlso q >= 0 AndAlso list(q).K = Kind.Name AndAlso Not IsWord(list(q), "Where") AndAlso Not IsWord(list(q), "As") Then
                                sb.Append(sOut).Append(" As ")
                                i = q
                                Continue While
                            End If
                        End If
                End Select
                sb.Append(sOut)
                i += 1
            End While
            If limits.ContainsKey(depth) Then sb.Append(" Limit ").Append(limits(depth))
            Return sb.ToString()
        End Function

    End Module

End Namespace
