' Stand-in for the Office Web Components 11 chart (AxOWC11.AxChartSpace and the
' Microsoft.Office.Interop.Owc11 chart types and enums), because OWC11 is a Windows COM/ActiveX
' component that cannot be had under Mono. It is a plain renderer: a Control that keeps the
' charts, chart types, series (names, categories, values, colours), axes and plot area the code
' sets on it, and draws each chart's series as simple lines (or columns) in its client area.
' Only the members the program calls are here.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Microsoft.Office.Interop.Owc11

    Public Enum ChartChartTypeEnum
        chChartTypeColumnClustered = 0
        chChartTypeLine = 6
    End Enum

    Public Enum ChartDimensionsEnum
        chDimSeriesNames = 0
        chDimCategories = 1
        chDimValues = 2
    End Enum

    Public Enum ChartSpecialDataSourcesEnum
        chDataBound = 0
        chDataLiteral = -1
        chDataNone = -2
    End Enum

    Public Enum LineWeightEnum
        owcLineWeightHairline = 1
        owcLineWeightThin = 2
        owcLineWeightMedium = 3
        owcLineWeightThick = 4
    End Enum

    Public Enum ChartAxisPositionEnum
        chAxisPositionTop = -1
        chAxisPositionBottom = -2
        chAxisPositionLeft = -3
        chAxisPositionRight = -4
    End Enum

    Public Enum ChartTickMarkEnum
        chTickMarkNone = 0
        chTickMarkInside = 1
        chTickMarkOutside = 2
    End Enum

    ''' <summary>What CreateObject("OWC11.Chartspace") makes in the start-up check that OWC11 is installed; the check uses no member of it.</summary>
    <System.Runtime.InteropServices.ComVisible(True), System.Runtime.InteropServices.ProgId("OWC11.Chartspace")>
    Public Class ChartSpace
    End Class

    Public Class ChFont
        Public Color As Object = "Black"
        Public Size As Single = 8
    End Class

    Public Class ChLine
        ''' <summary>Nothing means the chart's automatic colour for the series.</summary>
        Public Color As Object
        Public Weight As LineWeightEnum = LineWeightEnum.owcLineWeightThin
    End Class

    Public Class ChInterior
        Public Color As Object
    End Class

    Public Class ChBorder
        Public Color As Object = "Black"
    End Class

    Public Class ChPlotArea
        Public ReadOnly Interior As New ChInterior
        Public ReadOnly Border As New ChBorder
    End Class

    Public Class ChGridlines
        Public ReadOnly Line As New ChLine
    End Class

    Public Class ChScaling
        ''' <summary>Nothing means the axis scales itself to the values.</summary>
        Public Maximum As Object
        Public Minimum As Object
    End Class

    Public Class ChAxis
        Friend ReadOnly Position As ChartAxisPositionEnum
        Public ReadOnly Scaling As New ChScaling
        Public ReadOnly MajorGridlines As New ChGridlines
        Public ReadOnly Font As New ChFont
        Public HasMajorGridlines As Boolean
        Public MajorUnit As Double
        Public MajorTickMarks As ChartTickMarkEnum = ChartTickMarkEnum.chTickMarkOutside
        Public Sub New(ByVal ePosition As ChartAxisPositionEnum)
            Position = ePosition
        End Sub
    End Class

    Public Class ChSeries
        Friend ReadOnly Owner As ChChart
        Public ReadOnly Line As New ChLine
        Public ReadOnly Interior As New ChInterior
        Friend Caption As String = ""
        Friend Categories As Object()
        Friend Values As Object()

        Friend Sub New(ByVal oOwner As ChChart)
            Owner = oOwner
        End Sub

        ''' <summary>
        ''' Keeps the literal data of one dimension (series name, categories or values). A data source
        ''' other than a literal (chDataNone) clears that dimension.
        ''' </summary>
        Public Sub SetData(ByVal Dimension As ChartDimensionsEnum, ByVal DataSourceIndex As Integer, ByVal DataReference As Object)
            Dim arr As Object() = Nothing
            If DataSourceIndex = ChartSpecialDataSourcesEnum.chDataLiteral AndAlso DataReference IsNot Nothing AndAlso Not TypeOf DataReference Is System.Reflection.Missing Then
                If TypeOf DataReference Is Array Then
                    Dim src As Array = DirectCast(DataReference, Array)
                    ReDim arr(src.Length - 1)
                    Array.Copy(src, arr, src.Length)
                Else
                    arr = New Object() {DataReference}
                End If
            End If
            Select Case Dimension
                Case ChartDimensionsEnum.chDimSeriesNames
                    Caption = If(arr Is Nothing OrElse arr(0) Is Nothing, "", arr(0).ToString())
                Case ChartDimensionsEnum.chDimCategories
                    Categories = arr
                Case ChartDimensionsEnum.chDimValues
                    Values = arr
            End Select
            Owner.Changed()
        End Sub
    End Class

    Public Class ChSeriesCollection
        Private ReadOnly m_Owner As ChChart
        Private ReadOnly m_List As New List(Of ChSeries)
        Friend Sub New(ByVal oOwner As ChChart)
            m_Owner = oOwner
        End Sub
        ''' <summary>Inserts a new series at Index (at the end when Index is missing or past the end).</summary>
        Public Function Add(Optional ByVal Index As Object = Nothing) As ChSeries
            Dim s As New ChSeries(m_Owner)
            If Index Is Nothing OrElse CInt(Index) < 0 OrElse CInt(Index) >= m_List.Count Then
                m_List.Add(s)
            Else
                m_List.Insert(CInt(Index), s)
            End If
            m_Owner.Changed()
            Return s
        End Function
        Default Public ReadOnly Property Item(ByVal Index As Object) As ChSeries
            Get
                Return m_List(CInt(Index))
            End Get
        End Property
        Friend ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property
        Friend ReadOnly Property List() As List(Of ChSeries)
            Get
                Return m_List
            End Get
        End Property
    End Class

    Public Class ChChart
        Friend ReadOnly Space As Global.AxOWC11.AxChartSpace
        Private m_Type As ChartChartTypeEnum = ChartChartTypeEnum.chChartTypeColumnClustered
        Private ReadOnly m_Series As ChSeriesCollection
        Private ReadOnly m_Axes As New List(Of ChAxis)
        Public ReadOnly PlotArea As New ChPlotArea

        Friend Sub New(ByVal oSpace As Global.AxOWC11.AxChartSpace)
            Space = oSpace
            m_Series = New ChSeriesCollection(Me)
            ' Axis 0 is the category axis at the bottom, axis 1 the value axis on the left.
            m_Axes.Add(New ChAxis(ChartAxisPositionEnum.chAxisPositionBottom))
            m_Axes.Add(New ChAxis(ChartAxisPositionEnum.chAxisPositionLeft))
        End Sub

        Public Property Type() As ChartChartTypeEnum
            Get
                Return m_Type
            End Get
            Set(ByVal value As ChartChartTypeEnum)
                m_Type = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property SeriesCollection() As ChSeriesCollection
            Get
                Return m_Series
            End Get
        End Property

        ''' <summary>An index of 0 or more picks the axis by number; a ChartAxisPositionEnum value picks it by position.</summary>
        Public ReadOnly Property Axes(ByVal Index As Object) As ChAxis
            Get
                Dim i As Integer = CInt(Index)
                If i >= 0 Then Return m_Axes(i)
                For Each a As ChAxis In m_Axes
                    If a.Position = i Then Return a
                Next
                Throw New ArgumentException("No axis at position " & i)
            End Get
        End Property

        Friend Sub Changed()
            If Space IsNot Nothing Then Space.Invalidate()
        End Sub

        ''' <summary>Draws the series into rect: lines for a line chart, clustered bars otherwise.</summary>
        Friend Sub Draw(ByVal g As Graphics, ByVal rect As Rectangle)
            g.FillRectangle(New SolidBrush(ToColor(PlotArea.Interior.Color, Color.White)), rect)
            g.DrawRectangle(New Pen(ToColor(PlotArea.Border.Color, Color.Gray)), rect)
            Dim vAxis As ChAxis = Axes(ChartAxisPositionEnum.chAxisPositionLeft)
            Dim dMin As Double = Double.MaxValue, dMax As Double = Double.MinValue, nPoints As Integer = 0
            For Each s As ChSeries In m_Series.List
                If s.Values Is Nothing Then Continue For
                nPoints = Math.Max(nPoints, s.Values.Length)
                For Each v As Object In s.Values
                    Dim d As Double
                    If ToDouble(v, d) Then dMin = Math.Min(dMin, d) : dMax = Math.Max(dMax, d)
                Next
            Next
            If nPoints = 0 Then Return
            If vAxis.Scaling.Minimum IsNot Nothing Then dMin = CDbl(vAxis.Scaling.Minimum) Else dMin = Math.Min(0, dMin)
            If vAxis.Scaling.Maximum IsNot Nothing Then dMax = CDbl(vAxis.Scaling.Maximum)
            If dMax <= dMin Then dMax = dMin + 1
            ' Value gridlines.
            If vAxis.HasMajorGridlines AndAlso vAxis.MajorUnit > 0 Then
                Dim gp As New Pen(ToColor(vAxis.MajorGridlines.Line.Color, Color.Gray))
                Dim d As Double = dMin
                While d <= dMax
                    Dim y As Single = CSng(rect.Bottom - (d - dMin) / (dMax - dMin) * rect.Height)
                    g.DrawLine(gp, rect.Left, y, rect.Right, y)
                    d += vAxis.MajorUnit
                End While
            End If
            Dim fStep As Single = CSng(rect.Width / Math.Max(1, nPoints))
            Dim iSeries As Integer = 0
            For Each s As ChSeries In m_Series.List
                If s.Values IsNot Nothing Then
                    Dim auto As Color() = {Color.Blue, Color.DarkRed, Color.Green, Color.Orange, Color.Magenta, Color.SteelBlue}
                    Dim col As Color = ToColor(If(m_Type = ChartChartTypeEnum.chChartTypeLine, s.Line.Color, s.Interior.Color), auto(iSeries Mod auto.Length))
                    Dim pts As New List(Of PointF)
                    For i As Integer = 0 To s.Values.Length - 1
                        Dim d As Double
                        If Not ToDouble(s.Values(i), d) Then Continue For
                        d = Math.Max(dMin, Math.Min(dMax, d))
                        Dim y As Single = CSng(rect.Bottom - (d - dMin) / (dMax - dMin) * rect.Height)
                        If m_Type = ChartChartTypeEnum.chChartTypeLine Then
                            pts.Add(New PointF(rect.Left + fStep * (i + 0.5F), y))
                        Else
                            Dim w As Single = fStep / Math.Max(1, m_Series.Count)
                            Dim x As Single = rect.Left + fStep * i + w * iSeries
                            g.FillRectangle(New SolidBrush(col), x, y, Math.Max(1, w - 1), rect.Bottom - y)
                        End If
                    Next
                    If pts.Count > 1 Then g.DrawLines(New Pen(col, CSng(If(s.Line.Weight > 1, s.Line.Weight - 1, 1))), pts.ToArray())
                    iSeries += 1
                End If
            Next
        End Sub

        Private Shared Function ToDouble(ByVal v As Object, ByRef d As Double) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            Return Double.TryParse(v.ToString(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) OrElse Double.TryParse(v.ToString(), d)
        End Function

        Friend Shared Function ToColor(ByVal c As Object, ByVal dflt As Color) As Color
            If c Is Nothing Then Return dflt
            If TypeOf c Is Color Then Return DirectCast(c, Color)
            If TypeOf c Is Integer Then Return ColorTranslator.FromOle(CInt(c))
            Dim k As Color = Color.FromName(c.ToString())
            Return If(k.IsKnownColor, k, dflt)
        End Function
    End Class

    Public Class ChCharts
        Private ReadOnly m_Space As Global.AxOWC11.AxChartSpace
        Private ReadOnly m_List As New List(Of ChChart)
        Friend Sub New(ByVal oSpace As Global.AxOWC11.AxChartSpace)
            m_Space = oSpace
        End Sub
        ''' <summary>Inserts a new chart at Index (at the end when Index is missing or past the end).</summary>
        Public Function Add(Optional ByVal Index As Object = Nothing) As ChChart
            Dim c As New ChChart(m_Space)
            If Index Is Nothing OrElse CInt(Index) < 0 OrElse CInt(Index) >= m_List.Count Then
                m_List.Add(c)
            Else
                m_List.Insert(CInt(Index), c)
            End If
            If m_Space IsNot Nothing Then m_Space.Invalidate()
            Return c
        End Function
        Default Friend ReadOnly Property Item(ByVal Index As Object) As ChChart
            Get
                Return m_List(CInt(Index))
            End Get
        End Property
        Friend ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property
        Friend Sub Clear()
            m_List.Clear()
        End Sub
        Friend ReadOnly Property List() As List(Of ChChart)
            Get
                Return m_List
            End Get
        End Property
    End Class

End Namespace

Namespace Global.AxOWC11

    ''' <summary>The chart control the designers place on the trend screens.</summary>
    Public Class AxChartSpace
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly m_Charts As Global.Microsoft.Office.Interop.Owc11.ChCharts
        Public OcxState As AxHost.State
        Public DataSource As Object

        Public Sub New()
            m_Charts = New Global.Microsoft.Office.Interop.Owc11.ChCharts(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Charts() As Global.Microsoft.Office.Interop.Owc11.ChCharts
            Get
                Return m_Charts
            End Get
        End Property

        ''' <summary>Removes every chart from the chart space.</summary>
        Public Sub Clear()
            m_Charts.Clear()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim n As Integer = m_Charts.Count
            If n = 0 Then Return
            Dim h As Integer = ClientSize.Height \ n
            For i As Integer = 0 To n - 1
                Dim r As New Rectangle(4, i * h + 4, Math.Max(1, ClientSize.Width - 9), Math.Max(1, h - 9))
                m_Charts(i).Draw(e.Graphics, r)
            Next
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
