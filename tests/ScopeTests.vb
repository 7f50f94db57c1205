''' <summary>
''' Checks the Scope window against small made-up captures by setting shared globals and raw data,
''' then reading plots, axis ranges and labels; the Collection attribute stops these tests running
''' in parallel with others that touch the same globals.
''' </summary>
<Collection("GarmeNia")>
Public Class ScopeTests

    <Fact>
    Public Sub ScopePlot_DrawsEachLineAsASquareWaveInItsBand()
        MainForm()
        lngLastCaptureRuntime = 0
        lngEventsLoaded = 3
        SetRawData("10000000000000000000 500000", "01000000000000000000 1500000", "00000000000000000000 2000000")
        Scope.ScopePlot()

        ' Line 1's band is 19..20: low 19.2, high 19.8; line 2's is 18..19.
        Assert.Equal({0, 0.5, 0.5, 1.5, 1.5, 2.0}, Scope.ScatterPlot1.XData)
        Assert.Equal({19.2, 19.2, 19.8, 19.8, 19.2, 19.2}, Scope.ScatterPlot1.YData.Select(Function(y) Math.Round(y, 6)))
        Assert.Equal({0, 1.5, 1.5, 2.0, 2.0, 2.0}, Scope.ScatterPlot2.XData)
        Assert.Equal({0, 2.0}, Scope.ScatterPlot3.XData)
        Assert.Equal(2.0, Scope.ScatterGraph.XAxis.Range.Maximum)
        Assert.Contains("Data Lines Loaded: 3", Scope.lstRTLStatistics.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub PanKnob_MovesAViewOfIntScopeViewMinsAcrossALongerCapture()
        MainForm()
        lngLastCaptureRuntime = 900
        SetRawData("10000000000000000000 0", "00000000000000000000 900000000")
        Scope.ScopePlot()
        ' Only a 300-wide window of the 900 capture is shown at first.
        Assert.Equal(300.0, Scope.ScatterGraph.XAxis.Range.Maximum)

        ' At its maximum the knob slides the window to the last 300, from 600 to 900.
        Scope.nobPanX.Value = Scope.nobPanX.Maximum
        Assert.Equal(600.0, Scope.ScatterGraph.XAxis.Range.Minimum)
        Assert.Equal(900.0, Scope.ScatterGraph.XAxis.Range.Maximum)
        Scope.Reset_X_Range()
        Assert.Equal(0.0, Scope.ScatterGraph.XAxis.Range.Minimum)
        ' Restored because later tests share this global.
        lngLastCaptureRuntime = 0
    End Sub

    <Fact>
    Public Sub Format_Y_axis_LabelsTheTwentyLinesOfEitherKit()
        MainForm()
        Try
            Scope.Format_Y_axis()
            Dim divisions = Scope.yAxis.CustomDivisions
            Assert.Equal(20, divisions.Count)
            Assert.Equal({"Keypad 4", "Sounder 1"}, {divisions(0).Text, divisions(19).Text})
            Assert.True(divisions(0).Value > divisions(19).Value)

            LoadConfigSettings_mJALROTEC()
            Scope.Format_Y_axis()
            ' Reads the collection fetched before the reload, so the relabelling must update it in
            ' place.
            Assert.Equal({"Button 8", "TTL in 1", "N/A"}, {divisions(0).Text, divisions(15).Text, divisions(19).Text})
        Finally
            ' Restores the default kit so later tests see its labels.
            LoadConfigSettings()
            Scope.Format_Y_axis()
        End Try
    End Sub

End Class
