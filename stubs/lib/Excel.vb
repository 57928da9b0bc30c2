' Stand-in for Microsoft Excel reached through CreateObject("Excel.Application"), because Excel is
' a Windows COM server that cannot be had here. It keeps the cells and column widths the export
' code sets on the active sheet of the workbook it adds. The export never saves (it shows the
' filled workbook with Visible = True and leaves it to the user), so showing writes each book's
' cells as comma-separated text to BookN.csv in the temporary folder, N counting the books added,
' as Excel names a new unsaved book. Only the members the export code calls are public.
Namespace Global.ExcelStandIn

    <System.Runtime.InteropServices.ComVisible(True), System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Private Shared s_iBookCount As Integer
        Private ReadOnly m_Workbooks As Workbooks
        Private m_flgVisible As Boolean

        Public Sub New()
            m_Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return m_Workbooks
            End Get
        End Property

        Private ReadOnly Property ActiveWorkbook() As Workbook
            Get
                If m_Workbooks.Count = 0 Then Throw New InvalidOperationException("No workbook is open")
                Return m_Workbooks(m_Workbooks.Count)
            End Get
        End Property

        Private ReadOnly Property ActiveSheet() As Worksheet
            Get
                Return ActiveWorkbook.Worksheets(1)
            End Get
        End Property

        Public ReadOnly Property Worksheets() As Worksheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        ''' <summary>A cell of the active sheet (1-based row and column); setting it sets the cell's value.</summary>
        Public Property Cells(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Return ActiveSheet.Cells(RowIndex, ColumnIndex)
            End Get
            Set(ByVal value As Object)
                ActiveSheet.Cells(RowIndex, ColumnIndex) = value
            End Set
        End Property

        ''' <summary>Showing the application writes every open workbook to its file.</summary>
        Public Property Visible() As Boolean
            Get
                Return m_flgVisible
            End Get
            Set(ByVal value As Boolean)
                m_flgVisible = value
                If value Then
                    For i As Integer = 1 To m_Workbooks.Count
                        m_Workbooks(i).Write()
                    Next
                End If
            End Set
        End Property

        ''' <summary>Whether Excel asks before closing unsaved books; kept only.</summary>
        Public Property DisplayAlerts() As Boolean = True

        ''' <summary>Quitting ends the application; unsaved books are dropped unwritten.</summary>
        Public Sub Quit()
        End Sub

        Friend Shared Function NextBookName() As String
            s_iBookCount += 1
            Return IO.Path.Combine(IO.Path.GetTempPath(), "Book" & s_iBookCount & ".csv")
        End Function
    End Class

    Public Class Workbooks
        Private ReadOnly m_App As Application
        Private ReadOnly m_List As New List(Of Workbook)
        Friend Sub New(ByVal app As Application)
            m_App = app
        End Sub
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim b As New Workbook(Application.NextBookName())
            m_List.Add(b)
            Return b
        End Function
        Default Friend ReadOnly Property Item(ByVal Index As Object) As Workbook
            Get
                Return m_List(CInt(Index) - 1)
            End Get
        End Property
        Friend ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property
    End Class

    Public Class Workbook
        Private ReadOnly m_Sheets As New Worksheets
        Private ReadOnly m_sFullName As String

        Friend Sub New(ByVal sFullName As String)
            m_sFullName = sFullName
        End Sub

        Friend ReadOnly Property Worksheets() As Worksheets
            Get
                Return m_Sheets
            End Get
        End Property

        ''' <summary>Writes the first sheet as comma-separated text, one line per row up to the last used row.</summary>
        Friend Sub Write()
            Dim sheet As Worksheet = m_Sheets(1)
            Dim sb As New Text.StringBuilder
            For r As Integer = 1 To sheet.LastRow
                Dim cols As New List(Of String)
                For c As Integer = 1 To sheet.LastColumn
                    Dim v As Object = sheet.ValueAt(r, c)
                    Dim s As String = If(v Is Nothing, "", Convert.ToString(v))
                    If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    cols.Add(s)
                Next
                sb.Append(String.Join(",", cols.ToArray())).Append(ControlChars.CrLf)
            Next
            IO.File.WriteAllText(m_sFullName, sb.ToString(), Text.Encoding.UTF8)
        End Sub
    End Class

    Public Class Worksheets
        Private ReadOnly m_List As New List(Of Worksheet)
        Friend Sub New()
            m_List.Add(New Worksheet)
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                Return m_List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly m_Cells As New Dictionary(Of Long, Range)
        Private ReadOnly m_Widths As New Dictionary(Of Integer, Double)
        Friend LastRow As Integer
        Friend LastColumn As Integer

        Friend Property Cells(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Dim r As Integer = CInt(RowIndex), c As Integer = CInt(ColumnIndex)
                If r < 1 OrElse c < 1 Then Throw New ArgumentOutOfRangeException("Cells", "Row and column start at 1")
                Dim key As Long = CLng(r) << 32 Or c
                If Not m_Cells.ContainsKey(key) Then m_Cells(key) = New Range(Me, r, c)
                Return m_Cells(key)
            End Get
            Set(ByVal value As Object)
                DirectCast(Cells(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Friend Function ValueAt(ByVal r As Integer, ByVal c As Integer) As Object
            Dim key As Long = CLng(r) << 32 Or c
            Return If(m_Cells.ContainsKey(key), m_Cells(key).Value, Nothing)
        End Function

        Friend Sub Touch(ByVal r As Integer, ByVal c As Integer)
            LastRow = Math.Max(LastRow, r)
            LastColumn = Math.Max(LastColumn, c)
        End Sub

        Friend Property ColumnWidth(ByVal c As Integer) As Double
            Get
                Return If(m_Widths.ContainsKey(c), m_Widths(c), 8.43)
            End Get
            Set(ByVal value As Double)
                m_Widths(c) = value
            End Set
        End Property
    End Class

    ''' <summary>One cell. Assigning a cell to a cell copies its value, as Excel's default Value member does.</summary>
    Public Class Range
        Private ReadOnly m_Sheet As Worksheet
        Private ReadOnly m_iRow As Integer, m_iCol As Integer
        Private m_Value As Object

        Friend Sub New(ByVal sheet As Worksheet, ByVal r As Integer, ByVal c As Integer)
            m_Sheet = sheet : m_iRow = r : m_iCol = c
        End Sub

        Friend Property Value() As Object
            Get
                Return m_Value
            End Get
            Set(ByVal v As Object)
                If TypeOf v Is Range Then v = DirectCast(v, Range).Value
                m_Value = v
                m_Sheet.Touch(m_iRow, m_iCol)
            End Set
        End Property

        Public Property ColumnWidth() As Double
            Get
                Return m_Sheet.ColumnWidth(m_iCol)
            End Get
            Set(ByVal value As Double)
                If value < 0 OrElse value > 255 Then Throw New ArgumentOutOfRangeException("ColumnWidth")
                m_Sheet.ColumnWidth(m_iCol) = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Convert.ToString(m_Value)
        End Function
    End Class

End Namespace
