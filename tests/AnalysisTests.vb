''' <summary>
''' Checks that Analyze turns raw lines set in memory into line-by-line sheet rows. Each scope line
''' gets three columns, holding on time, off time and duration, and raw times are shown divided by
''' 1000. Also checks that OptoCorrection merges short off gaps on an opto line only while that
''' opto's correction flag is set.
''' </summary>
<Collection("GarmeNia")>
Public Class AnalysisTests

    <Fact>
    Public Sub Analyze_ListsOnOffAndDurationOfEachEvent()
        MainForm()
        SetRawData("10000000000000000000 1000", "11000000000000000000 2500", "01000000000000000000 4000",
                   "00000000000000000000 5000", "10000000000000000000 6000")
        Analysis.Analyze()

        Dim sheet = Analysis.sprLineByLine
        Assert.Equal(2, sheet.RowCount)
        Assert.Equal(2, intTotalNoOfAnalysisLines)
        Assert.Equal({"1.000", "4.000", "3.000"}, {sheet.Cells(0, 0).Text, sheet.Cells(0, 1).Text, sheet.Cells(0, 2).Text})
        Assert.Equal({"6.000", "", ""}, {sheet.Cells(1, 0).Text, sheet.Cells(1, 1).Text, sheet.Cells(1, 2).Text})
        Assert.Equal({"2.500", "5.000", "2.500"}, {sheet.Cells(0, 3).Text, sheet.Cells(0, 4).Text, sheet.Cells(0, 5).Text})
        Assert.Equal("", sheet.Cells(1, 3).Text)
    End Sub

    <Fact>
    Public Sub OptoCorrection_MergesOnlyGapsUnderTheBlockingTimeOnBlockedOptos()
        MainForm()
        ' Scope line 8 is Opto 1: on 0-10 ms, 25-40 ms (a 15 ms gap) and 60-70 ms (a 20 ms gap).
        SetRawData("00000001000000000000 0", "00000000000000000000 10000", "00000001000000000000 25000",
                   "00000000000000000000 40000", "00000001000000000000 60000", "00000000000000000000 70000")
        Dim sheet = Analysis.sprLineByLine
        Try
            booRTLOpto1CorrectionOn = True
            Analysis.Analyze()
            Analysis.OptoCorrection()
            Assert.Equal(2, sheet.RowCount)
            Assert.Equal({"0.000", "40.000", "40.000"}, {sheet.Cells(0, 21).Text, sheet.Cells(0, 22).Text, sheet.Cells(0, 23).Text})
            Assert.Equal("60.000", sheet.Cells(1, 21).Text)

            booRTLOpto1CorrectionOn = False
            Analysis.Analyze()
            Analysis.OptoCorrection()
            Assert.Equal(3, sheet.RowCount)
            Assert.Equal("10.000", sheet.Cells(0, 22).Text)
        Finally
            booRTLOpto1CorrectionOn = False
        End Try
    End Sub

End Class
