''' <summary>
''' Writes .rtl captures to temporary files, opens them through the same steps as the program's open
''' command, and checks the globals, text boxes and sheets that loading fills. One test saves and
''' reopens a file to check that data, descriptions and notes come back unchanged. Another test
''' feeds malformed data lines and header values. Each test ends with NewOrClose, so the next one
''' starts in BBTKv2PRO mode with the raw data emptied.
''' </summary>
<Collection("GarmeNia")>
Public Class RtlFileTests

    <Fact>
    Public Sub Open_ShowsTheCaptureAndSwitchesToTheFilesMode()
        ' The blank line is skipped and the 16-character line goes to the TTLe data, so four
        ' events load: three main lines and one TTLe line.
        OpenRtl(WriteRtl("BBTKv2ELITE", "1.5", "first note" & vbCrLf & "second note",
                         "10000000000000000000 1520", "", "11000000000000000000 62345000", "1000000000000000 2000", "00000000000000000000 62346000"))
        Try
            Assert.Equal("BBTKv2ELITE", strJALROTECMode)
            Assert.Equal(3, intLineCounter)
            Assert.Equal(1, intLineCounterTTLe)
            Assert.Equal(4, lngEventsLoaded)
            Assert.Equal(1.5, dblLastSoakRate)
            Assert.Equal(20160301, intRTLARMDate)
            Assert.Equal(7, intRTLSTMOpto4)
            Assert.True(booRTLOpto3CorrectionOn)
            Assert.Equal("Description 1", strRTLKeypad4Description)
            Assert.Equal("Description 20", strRTLAudOut1Description)
            Assert.Equal("first note" & vbCrLf & "second note", Notes.txtNotes.Text)
            Assert.Equal("10000000000000000000 1520" & vbCrLf & "11000000000000000000 62345000" & vbCrLf & "00000000000000000000 62346000", RawData.txtRawData.Text)
            Assert.Equal("1000000000000000 2000", RawData.txtRawDataTTL.Text)
            Assert.Equal(4, Split(MainForm().txtSourceRawData.Text, vbCrLf).Length)

            Dim sheet = RawData.sprRawData
            Assert.Equal(3, sheet.RowCount)
            Assert.Equal("1", sheet.Cells(1, 1).Text)
            Assert.Equal("62345000", sheet.Cells(1, 20).Text)
            Assert.Equal("62345.000", sheet.Cells(1, 21).Text)
            ' Column 21 shows the raw time divided by 1000, and column 22 shows those 62345 ms as
            ' 00:01:02.345.
            Assert.Equal("00:01:02.345", sheet.Cells(1, 22).Text)
            ' Column 23 is the time since the first event: 62345.000 minus 1.520 gives 62343.480.
            Assert.Equal("62343.480", sheet.Cells(1, 23).Text)
            Assert.Equal("Time (HH:MM:SS.mS)", sheet.ColumnHeader.Cells(0, 22).Text)
            Assert.Equal(1, RawData.sprRawDataTTL.RowCount)
            Assert.Equal("TTLe in 8", RawData.sprRawDataTTL.ColumnHeader.Cells(0, 0).Text)
            ' The TTLe sheet's column 17 likewise shows the raw 2000 as 2.000.
            Assert.Equal("2.000", RawData.sprRawDataTTL.Cells(0, 17).Text)
            Assert.True(MainForm().ExportRawTTLeDataToTABFileToolStripMenuItem.Enabled)
            Assert.True(MainForm().CopyRawTTLeSpreadsheetToClipboardToolStripMenuItem.Enabled)
        Finally
            ' NewOrClose runs even when an assertion fails, so the ELITE mode and this capture do
            ' not carry into later tests.
            MainForm().NewOrClose()
        End Try
        Assert.Equal("BBTKv2PRO", strJALROTECMode)
        Assert.False(MainForm().ExportRawTTLeDataToTABFileToolStripMenuItem.Enabled)
        Assert.False(MainForm().CopyRawTTLeSpreadsheetToClipboardToolStripMenuItem.Enabled)
        Assert.Equal("", RawData.txtRawData.Text)
        Assert.Equal("", RawData.txtRawDataTTL.Text)
        ' With everything emptied, copying the combined raw data must still complete without
        ' throwing.
        MainForm().CopyCombinedRawDataToClipboardToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub Save_WritesAFileThatOpensAgainTheSame()
        OpenRtl(WriteRtl("BBTKv2PRO", "2", "line one" & vbCrLf & "line two", "01000000000000000000 100", "00000000000000000000 300", "0000000000000001 50"))
        strRTLKeypad3Description = "Response keys"
        ' Saving under a second name means the reopen below reads only what SaveRTLFile wrote.
        Dim strSaved As String = Path.ChangeExtension(strRTLFilename, ".saved.rtl")
        strRTLFilename = strSaved
        MainForm().SaveRTLFile()
        Assert.Contains("Notes", File.ReadAllLines(strSaved))

        OpenRtl(strSaved)
        Assert.Equal("01000000000000000000 100" & vbCrLf & "00000000000000000000 300", RawData.txtRawData.Text)
        ' The raw data arrays start at index 1, so the single TTLe line is element 1.
        Assert.Equal("0000000000000001 50", strRawDataTTLe(1))
        Assert.Equal("Response keys", strRTLKeypad3Description)
        ' Description 20 was never edited, so this shows that the save also keeps values read from
        ' the first file.
        Assert.Equal("Description 20", strRTLAudOut1Description)
        Assert.Equal("line one" & vbCrLf & "line two", Notes.txtNotes.Text)
        MainForm().NewOrClose()
    End Sub

    <Fact>
    Public Sub Open_SkipsBadDataLinesAndZeroesBadHeaderValues()
        ' The 4-character pattern, the non-numeric time and the pattern containing an x are all
        ' dropped, leaving only the last line. "fast" is not a number, so the soak rate reads as
        ' 0.
        OpenRtl(WriteRtl("BBTKv2PRO", "fast", "", "1010 5", "10000000000000000000 soon", "1000000000000000000x 7", "10000000000000000000 9"))
        Assert.Equal(0.0, dblLastSoakRate)
        Assert.Equal(1, intLineCounter)
        Assert.Equal(0, intLineCounterTTLe)
        Assert.Equal("10000000000000000000 9", strRawData(1))
        Assert.Equal(1, RawData.sprRawData.RowCount)
        MainForm().NewOrClose()
    End Sub

End Class
