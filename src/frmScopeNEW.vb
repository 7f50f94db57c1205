Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

''' <summary>
''' The scope: scope lines 1..20 as square waves, each on its own band of the Y axis, X in seconds (shared/PROJECT.md).
''' </summary>
Public Class frmScopeNEW
    Inherits Form

    Friend WithEvents ScatterGraph As ScatterGraph
    Friend WithEvents nobPanX As Knob
    Friend WithEvents lstRTLStatistics As ListBox
    Friend WithEvents CursorToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The plots are added in this order, so ScatterGraph.Plots(n - 1) draws scope line n, which
    ''' ScopePlot relies on.
    ''' </summary>
    Friend ScatterPlot1 As New ScatterPlot, ScatterPlot2 As New ScatterPlot, ScatterPlot3 As New ScatterPlot, ScatterPlot4 As New ScatterPlot, ScatterPlot5 As New ScatterPlot, ScatterPlot6 As New ScatterPlot, ScatterPlot7 As New ScatterPlot, ScatterPlot8 As New ScatterPlot, ScatterPlot9 As New ScatterPlot, ScatterPlot10 As New ScatterPlot, ScatterPlot11 As New ScatterPlot, ScatterPlot12 As New ScatterPlot, ScatterPlot13 As New ScatterPlot, ScatterPlot14 As New ScatterPlot, ScatterPlot15 As New ScatterPlot, ScatterPlot16 As New ScatterPlot, ScatterPlot17 As New ScatterPlot, ScatterPlot18 As New ScatterPlot, ScatterPlot19 As New ScatterPlot, ScatterPlot20 As New ScatterPlot
    ''' <summary>
    ''' All three cursors start hidden and are shown only from the Cursors menu item.
    ''' </summary>
    Friend XYCursor As New XYCursor, StartCursor As New XYCursor, StopCursor As New XYCursor

    ' The end of the loaded capture and the width of the visible X range, in seconds.
    Private dblCaptureEnd, dblViewWidth As Double

    Public Sub New()
        ScatterGraph = New ScatterGraph With {.Dock = DockStyle.Fill}
        nobPanX = New Knob With {.Dock = DockStyle.Fill, .TickStyle = TickStyle.None}
        lstRTLStatistics = New ListBox With {.Dock = DockStyle.Right, .Width = 320}
        Dim pnlBottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 60}
        ' As with Controls, the last control docks first: the statistics list takes the right of
        ' the panel and the knob fills the rest, while pnlBottom docks at the bottom before the
        ' graph fills what remains.
        pnlBottom.Controls.AddRange(New Control() {nobPanX, lstRTLStatistics})
        Controls.AddRange(New Control() {ScatterGraph, pnlBottom})
        CursorToolStripMenuItem = New ToolStripMenuItem With {.Text = "Cursors", .CheckOnClick = True}
        ScatterGraph.ContextMenuStrip = New ContextMenuStrip
        ScatterGraph.ContextMenuStrip.Items.Add(CursorToolStripMenuItem)
        Dim plotColors() As Color = {Color.Lime, Color.Yellow, Color.Cyan, Color.Magenta, Color.Orange}
        Dim plots() As ScatterPlot = {ScatterPlot1, ScatterPlot2, ScatterPlot3, ScatterPlot4, ScatterPlot5, ScatterPlot6, ScatterPlot7, ScatterPlot8, ScatterPlot9, ScatterPlot10, ScatterPlot11, ScatterPlot12, ScatterPlot13, ScatterPlot14, ScatterPlot15, ScatterPlot16, ScatterPlot17, ScatterPlot18, ScatterPlot19, ScatterPlot20}
        For intPlot As Integer = 0 To 19
            plots(intPlot).LineColor = plotColors(intPlot Mod plotColors.Length)
            ScatterGraph.Plots.Add(plots(intPlot))
        Next
        For Each cursor As XYCursor In {XYCursor, StartCursor, StopCursor}
            cursor.Visible = False
            ScatterGraph.Cursors.Add(cursor)
        Next
        Text = "Scope"
        ' dblCaptureEnd is still 0 here, so the first view is 1 second wide.
        Reset_X_Range()
        Format_Y_axis()
    End Sub

    Friend ReadOnly Property yAxis As NationalInstruments.UI.YAxis
        Get
            Return ScatterGraph.YAxis
        End Get
    End Property

    ''' <summary>20 divisions, one in the middle of each line's band, line 1 at the top.</summary>
    Public Sub Format_Y_axis()
        yAxis.CustomDivisions.Clear()
        For intLine As Integer = 1 To 20
            yAxis.CustomDivisions.Add(New AxisCustomDivision(20.5 - intLine, strScopeLabelDefaults(intLine - 1)))
        Next
        yAxis.Range = New Range(0, 20)
    End Sub

    ''' <summary>Draws each main scope line from the data lines: low at 0, high at 1, a vertical edge at each change.</summary>
    Public Sub ScopePlot()
        ScatterGraph.ClearData()
        dblCaptureEnd = 0
        If intLineCounter > 0 Then
            ' The trace runs to the later of the recorded duration and the last main data line's
            ' time; Substring(21) skips 20 state characters and the space, and dividing by 1000000
            ' turns µs into seconds.
            dblCaptureEnd = Math.Max(lngLastCaptureRuntime, Val(strRawData(intLineCounter).Substring(21)) / 1000000)
            For intLine As Integer = 1 To 20
                Dim dblLow As Double = 20.2 - intLine, dblY As Double = dblLow
                Dim dblXs As New List(Of Double) From {0}
                Dim dblYs As New List(Of Double) From {dblLow}
                For intRow As Integer = 1 To intLineCounter
                    Dim dblNewY As Double = dblLow + If(strRawData(intRow)(intLine - 1) = "1"c, 0.6, 0)
                    If dblNewY <> dblY Then
                        Dim dblTime As Double = Val(strRawData(intRow).Substring(21)) / 1000000
                        dblXs.AddRange({dblTime, dblTime})
                        dblYs.AddRange({dblY, dblNewY})
                        dblY = dblNewY
                    End If
                Next
                ' Holds the last level out to the capture's end. Only the main data is drawn,
                ' never the TTLe lines.
                dblXs.Add(dblCaptureEnd)
                dblYs.Add(dblY)
                ScatterGraph.Plots(intLine - 1).PlotXY(dblXs.ToArray, dblYs.ToArray)
            Next
        End If
        ' Must follow the dblCaptureEnd update so that the view and the knob fit the new capture.
        Reset_X_Range()
        lstRTLStatistics.Items.Clear()
        lstRTLStatistics.Items.AddRange(New Object() {"Capture Date: " & strLastCaptureDate, "Capture Time: " & strLastCaptureTime,
            "Capture Duration (Secs): " & lngLastCaptureRuntime, "Changes: " & lngLastEventsDetected, "Samples: " & lngLastSamplesTaken,
            "Soak Rate: " & dblLastSoakRate, "Data Lines Loaded: " & lngEventsLoaded})
    End Sub

    ''' <summary>Shows the capture from its start, at most intScopeViewMins minutes of it (1 second with no data).</summary>
    Public Sub Reset_X_Range()
        ' A 600-second capture with intScopeViewMins = 5 gives a 300-second view and a knob
        ' maximum of 300; a 120-second capture is shown whole, with a maximum of 0.
        dblViewWidth = If(dblCaptureEnd > 0, Math.Min(dblCaptureEnd, intScopeViewMins * 60), 1)
        nobPanX.Maximum = CInt(Math.Ceiling(Math.Max(dblCaptureEnd - dblViewWidth, 0)))
        nobPanX.Value = 0
        ScatterGraph.XAxis.Range = New Range(0, dblViewWidth)
    End Sub

    ''' <summary>Pans the view: 0 shows the start, the knob's maximum ends the view at the capture's end.</summary>
    Private Sub nobPanX_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nobPanX.ValueChanged
        ' The knob's maximum is rounded up to whole seconds, so the start is clamped: with an end
        ' at 600.5 s and a 300 s view, a value of 301 gives a start of 300.5.
        Dim dblStart As Double = Math.Max(Math.Min(nobPanX.Value, dblCaptureEnd - dblViewWidth), 0)
        ScatterGraph.XAxis.Range = New Range(dblStart, dblStart + dblViewWidth)
    End Sub

    Private Sub CursorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CursorToolStripMenuItem.Click
        Dim booShow As Boolean = CursorToolStripMenuItem.Checked
        Dim xRange As Range = ScatterGraph.XAxis.Range
        Dim dblSpan As Double = xRange.Maximum - xRange.Minimum
        ' The cursors are placed at a quarter, half and three quarters of the visible range on
        ' every click, whether showing or hiding them: for a range of 0 to 300 s that gives 75,
        ' 150 and 225.
        XYCursor.XPosition = xRange.Minimum + dblSpan / 2
        StartCursor.XPosition = xRange.Minimum + dblSpan / 4
        StopCursor.XPosition = xRange.Minimum + dblSpan * 3 / 4
        For Each cursor As XYCursor In {XYCursor, StartCursor, StopCursor}
            cursor.Visible = booShow
        Next
        ' Positions are converted from seconds to µs for ToHMSmS, and the measure is Stop minus
        ' Start, 150 s (150000000 µs) in that example.
        frmMain.lblCursorA.Text = ToHMSmS(CLng(StartCursor.XPosition * 1000000))
        frmMain.lblCursorB.Text = ToHMSmS(CLng(StopCursor.XPosition * 1000000))
        frmMain.lblMeasure.Text = ToHMSmS(CLng((StopCursor.XPosition - StartCursor.XPosition) * 1000000))
        For Each lblCursor As Label In {frmMain.lblCursorA, frmMain.lblCursorB, frmMain.lblMeasure, frmMain.lblKey}
            lblCursor.Visible = booShow
        Next
    End Sub

End Class
