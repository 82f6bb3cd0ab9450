' Stand-in for System.Windows.Forms.DataVisualization.Charting: Mono's Chart cannot add chart areas,
' legends or series (their collections throw NotImplementedException), nor begin its initialisation,
' and its DataBindCrossTable is not implemented.
' Only the members the program uses: DataBindCrossTable makes the series from a table, and the chart
' draws them as columns, one group of columns per point, with the points' axis labels below and the
' series names as a legend.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting
    Public Enum GradientStyle
        None
        TopBottom
    End Enum

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class BorderSkin
        Public Property BorderColor As Color
    End Class

    Public Class DataPoint
        Public Property YValues As Double()
        Public Property AxisLabel As String

        Friend Sub New(label As String, yValue As Double)
            AxisLabel = label
            YValues = {yValue}
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property Font As Font
        Public Property Color As Color = Color.SteelBlue
        Public Property BackGradientStyle As GradientStyle
        Public Property CustomProperties As String
        Public ReadOnly Property Points As New Collection(Of DataPoint)
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly owner As Control

        Friend Sub New(chart As Control)
            owner = chart
        End Sub

        ''' <summary>The chart is drawn again once a series is added.</summary>
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Me.First(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection(Me)
        Public ReadOnly Property BorderSkin As New BorderSkin

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' Adds one series for each value of the group column, named by it, in the order the values
        ''' first come. Each row adds a point to its series, labelled from the x column, with its value
        ''' from the y column. Other point fields are not bound.
        ''' </summary>
        Public Sub DataBindCrossTable(dataSource As IEnumerable, seriesGroupByField As String, xField As String, yFields As String, otherFields As String)
            For Each row As DataRowView In dataSource
                Dim name = Convert.ToString(row(seriesGroupByField))
                Dim s = Series.FirstOrDefault(Function(x) x.Name = name)
                If s Is Nothing Then
                    s = New Series With {.Name = name}
                    Series.Add(s)
                End If
                s.Points.Add(New DataPoint(Convert.ToString(row(xField)), Convert.ToDouble(row(yFields))))
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim all = Series.ToList()
            Dim count = If(all.Count = 0, 0, all.Max(Function(s) s.Points.Count))
            If count = 0 Then Return
            Dim values = all.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).ToList()
            Dim top = Math.Max(values.Max(), 0), bottom = Math.Min(values.Min(), 0)
            If top = bottom Then top = 1
            Dim area As New Rectangle(40, 30, Width - 60, Height - 60)
            Dim zero = area.Bottom - CInt((0 - bottom) / (top - bottom) * area.Height)
            Dim slot = area.Width / count, bar = slot * 0.8 / all.Count
            e.Graphics.DrawLine(Pens.Gray, area.Left, zero, area.Right, zero)
            For i = 0 To count - 1
                For j = 0 To all.Count - 1
                    If i >= all(j).Points.Count Then Continue For
                    Dim y = all(j).Points(i).YValues(0)
                    Dim h = CInt(Math.Abs(y) / (top - bottom) * area.Height)
                    Using b As New SolidBrush(all(j).Color)
                        e.Graphics.FillRectangle(b, CSng(area.Left + i * slot + slot * 0.1 + j * bar), If(y >= 0, zero - h, zero), CSng(bar), h)
                    End Using
                Next
                Dim n = i
                Dim label = all.Where(Function(s) n < s.Points.Count).Select(Function(s) s.Points(n).AxisLabel).FirstOrDefault()
                e.Graphics.DrawString(label, Font, Brushes.Black, CSng(area.Left + i * slot), area.Bottom + 5)
            Next
            For j = 0 To all.Count - 1
                Using b As New SolidBrush(all(j).Color)
                    e.Graphics.FillRectangle(b, Width - 120, 5 + j * 15, 10, 10)
                End Using
                e.Graphics.DrawString(all(j).Name, Font, Brushes.Black, Width - 105, 3 + j * 15)
            Next
        End Sub
    End Class
End Namespace
