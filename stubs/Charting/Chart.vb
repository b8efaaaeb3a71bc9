' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono build throws
' NotImplementedException in Chart.BeginInit, ChartAreas.Add and Series.Add. It holds only what
' TestI calls: each series keeps its points and is drawn as a plain polyline in its Color, the
' points in arrival order, repainted when points are added or cleared.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AntiAliasingStyles
        Text
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Class ChartArea
        Public Property Name As String
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)
    End Class

    ''' <summary>Y values in arrival order; the X value only labels a point, so it is not kept.</summary>
    Public Class DataPointCollection
        Inherits Collection(Of Double)
        Friend Owner As Control

        ''' <summary>
        ''' The library's AddXY returns the new point's index, but this stub returns nothing.
        ''' </summary>
        Public Sub AddXY(xValue As Object, yValue As Object)
            Add(CDbl(yValue))
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Double)
            MyBase.InsertItem(index, item)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property BorderWidth As Integer = 1
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property Color As Color = Color.Black
        Public Property CustomProperties As String
        Public Property Font As Font
        Public Property Legend As String
        Public ReadOnly Property Points As New DataPointCollection()
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Friend Owner As Control

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Me.First(Function(s) s.Name = name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartAreaCollection()
        Public ReadOnly Property Series As New SeriesCollection() With {.Owner = Me}
        Public Property AntiAliasing As AntiAliasingStyles
        Public Property SuppressExceptions As Boolean

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Series In Series
                If s.Points.Count < 2 Then Continue For
                ' Each series is scaled on its own, from zero up to its maximum (at least 1), with
                ' no axes, grid, labels or legend. In the library, series in one chart area share
                ' drawn axes.
                Dim top = Math.Max(s.Points.Max(), 1.0)
                Dim line(s.Points.Count - 1) As PointF
                For i = 0 To s.Points.Count - 1
                    line(i) = New PointF(i * (Width - 1) / (s.Points.Count - 1), CSng((Height - 1) * (1 - s.Points(i) / top)))
                Next
                Using pen As New Pen(s.Color, s.BorderWidth)
                    e.Graphics.DrawLines(pen, line)
                End Using
            Next
        End Sub
    End Class

End Namespace
