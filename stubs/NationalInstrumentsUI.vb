' Stand-in for the National Instruments Measurement Studio graph controls (NationalInstruments.UI and
' NationalInstruments.UI.WindowsForms), which no package registry serves. Only the members GarmeNia calls:
' the graph draws its plots, Y axis labels and cursors with GDI+, and saves or copies that same drawing.
Namespace NationalInstruments.UI

    Public Enum ImageType
        Png
    End Enum

    Public Class Range
        Public ReadOnly Property Minimum As Double
        Public ReadOnly Property Maximum As Double

        Public Sub New(minimum As Double, maximum As Double)
            Me.Minimum = minimum
            Me.Maximum = maximum
        End Sub
    End Class

    ''' <summary>A part of a graph: a change to it redraws the graph that holds it.</summary>
    Public MustInherit Class GraphElement
        Friend Graph As Control

        Protected Sub Changed()
            If Graph IsNot Nothing Then Graph.Invalidate()
        End Sub
    End Class

    Public Class GraphElementCollection(Of T As GraphElement)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Private ReadOnly owner As Control

        Friend Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Graph = owner
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub
    End Class

    Public Class AxisCustomDivision
        Public Property Value As Double
        Public Property Text As String

        Public Sub New(value As Double, text As String)
            Me.Value = value
            Me.Text = text
        End Sub
    End Class

    Public Class XAxis
        Inherits GraphElement
        Private rangeValue As New Range(0, 1)

        Public Property Range As Range
            Get
                Return rangeValue
            End Get
            Set(value As Range)
                rangeValue = value
                Changed()
            End Set
        End Property
    End Class

    Public Class YAxis
        Inherits XAxis

        Public ReadOnly Property CustomDivisions As New List(Of AxisCustomDivision)
    End Class

    Public Class ScatterPlot
        Inherits GraphElement
        Private lineWidthValue As Single = 1
        Private lineColorValue As Color = Color.Lime
        Private xs As Double() = {}
        Private ys As Double() = {}

        Public Property LineWidth As Single
            Get
                Return lineWidthValue
            End Get
            Set(value As Single)
                lineWidthValue = value
                Changed()
            End Set
        End Property

        Public Property LineColor As Color
            Get
                Return lineColorValue
            End Get
            Set(value As Color)
                lineColorValue = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property XData As Double()
            Get
                Return xs
            End Get
        End Property

        Public ReadOnly Property YData As Double()
            Get
                Return ys
            End Get
        End Property

        ''' <summary>Replaces the plot's points; point i is (xData(i), yData(i)).</summary>
        Public Sub PlotXY(xData As Double(), yData As Double())
            xs = xData
            ys = yData
            Changed()
        End Sub

        Public Sub ClearData()
            PlotXY(New Double() {}, New Double() {})
        End Sub
    End Class

    ''' <summary>A vertical line across the plot area at XPosition.</summary>
    Public Class XYCursor
        Inherits GraphElement
        Private lineWidthValue As Single = 1
        Private colorValue As Color = Color.White
        Private visibleValue As Boolean = True
        Private xPositionValue As Double

        Public Property LineWidth As Single
            Get
                Return lineWidthValue
            End Get
            Set(value As Single)
                lineWidthValue = value
                Changed()
            End Set
        End Property

        Public Property Color As Color
            Get
                Return colorValue
            End Get
            Set(value As Color)
                colorValue = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return visibleValue
            End Get
            Set(value As Boolean)
                visibleValue = value
                Changed()
            End Set
        End Property

        Public Property XPosition As Double
            Get
                Return xPositionValue
            End Get
            Set(value As Double)
                xPositionValue = value
                Changed()
            End Set
        End Property
    End Class

End Namespace

Namespace NationalInstruments.UI.WindowsForms

    ''' <summary>A pan knob: the framework's slider, raising ValueChanged when it turns.</summary>
    Public Class Knob
        Inherits TrackBar
    End Class

    Public Class ScatterGraph
        Inherits Control

        Private Const LabelWidth As Integer = 90
        Private Const AxisHeight As Integer = 20
        Private plotAreaColorValue As Color = Color.Black

        Public ReadOnly Property Plots As GraphElementCollection(Of ScatterPlot)
        Public ReadOnly Property Cursors As GraphElementCollection(Of XYCursor)
        Public ReadOnly Property XAxis As New XAxis
        Public ReadOnly Property YAxis As New YAxis

        Public Sub New()
            DoubleBuffered = True
            Plots = New GraphElementCollection(Of ScatterPlot)(Me)
            Cursors = New GraphElementCollection(Of XYCursor)(Me)
            XAxis.Graph = Me
            YAxis.Graph = Me
        End Sub

        Public Property PlotAreaColor As Color
            Get
                Return plotAreaColorValue
            End Get
            Set(value As Color)
                plotAreaColorValue = value
                Invalidate()
            End Set
        End Property

        Public Sub ClearData()
            For Each plot As ScatterPlot In Plots
                plot.ClearData()
            Next
        End Sub

        Public Sub ToFile(fileName As String, imageType As ImageType)
            Using image As Bitmap = ToImage()
                image.Save(fileName, Imaging.ImageFormat.Png)
            End Using
        End Sub

        Public Sub ToClipboard()
            Using image As Bitmap = ToImage()
                Clipboard.SetImage(image)
            End Using
        End Sub

        Private Function ToImage() As Bitmap
            Dim image As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
            Using g As Graphics = Graphics.FromImage(image)
                Draw(g)
            End Using
            Return image
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics)
        End Sub

        Private Sub Draw(g As Graphics)
            g.Clear(BackColor)
            Dim area As New Rectangle(LabelWidth, 0, Math.Max(Width - LabelWidth - 1, 1), Math.Max(Height - AxisHeight - 1, 1))
            Using brush As New SolidBrush(plotAreaColorValue)
                g.FillRectangle(brush, area)
            End Using
            Dim xRange As Range = XAxis.Range, yRange As Range = YAxis.Range
            Dim xSpan As Double = If(xRange.Maximum = xRange.Minimum, 1, xRange.Maximum - xRange.Minimum)
            Dim ySpan As Double = If(yRange.Maximum = yRange.Minimum, 1, yRange.Maximum - yRange.Minimum)
            Dim toX = Function(x As Double) CSng(area.Left + (x - xRange.Minimum) / xSpan * area.Width)
            Dim toY = Function(y As Double) CSng(area.Bottom - (y - yRange.Minimum) / ySpan * area.Height)

            Using textBrush As New SolidBrush(ForeColor)
                For Each division As AxisCustomDivision In YAxis.CustomDivisions
                    g.DrawString(division.Text, Font, textBrush, 2, toY(division.Value) - Font.Height \ 2)
                Next
                For tick As Integer = 0 To 4
                    Dim x As Double = xRange.Minimum + xSpan * tick / 4
                    g.DrawString(x.ToString("0.###") & " s", Font, textBrush, Math.Min(toX(x), Width - 60), area.Bottom + 3)
                Next
            End Using

            g.SetClip(area)
            For Each plot As ScatterPlot In Plots
                Dim count As Integer = Math.Min(plot.XData.Length, plot.YData.Length)
                If count < 2 Then Continue For
                Dim points(count - 1) As PointF
                For i As Integer = 0 To count - 1
                    points(i) = New PointF(toX(plot.XData(i)), toY(plot.YData(i)))
                Next
                Using pen As New Pen(plot.LineColor, plot.LineWidth)
                    g.DrawLines(pen, points)
                End Using
            Next
            For Each cursor As XYCursor In Cursors
                If Not cursor.Visible Then Continue For
                Using pen As New Pen(cursor.Color, cursor.LineWidth)
                    ' Only a vertical line at XPosition is drawn, and the cursor belongs to no
                    ' plot. A Measurement Studio XYCursor is placed on a plot and can also show a
                    ' horizontal crosshair at its YPosition.
                    g.DrawLine(pen, toX(cursor.XPosition), area.Top, toX(cursor.XPosition), area.Bottom)
                End Using
            Next
            g.ResetClip()
        End Sub
    End Class

End Namespace
