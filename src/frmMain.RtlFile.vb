' Saves the current capture to a text file and loads one back in. SaveRTLFile writes bracketed
' headers, each followed by its value, then twenty label and description pairs, the notes text, a
' [Data] marker and the raw data lines. If no file name is set, it calls SaveAsRTLFile instead.
' OpenRTLFile asks for a file, sets the shared filename fields and locks the UI. It then runs the
' clear, load, analysis, opto correction and plot steps on other forms in a fixed order.
' ClearSpreadsheets cuts the three data grids back to a single row.
Option Strict Off
Option Explicit On

Imports System
Imports System.IO.File
Imports System.IO.StreamWriter
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Chart

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations - Form"

#End Region

#Region "RTL Subroutines"

    ''' <summary>
    ''' Writes the current capture to strRTLFilename as plain text, one value per line. Each value
    ''' line comes right after its header, so inserting or reordering a WriteLine shifts every line
    ''' after it in the file layout.
    ''' </summary>
    Sub SaveRTLFile()
        Dim intLoopCounter As Integer
        Dim objWriter As System.IO.StreamWriter

        ' An empty name passes the save to SaveAsRTLFile and returns without touching any file.
        ' Len of Nothing is 0, so an unset name takes this path too.
        If Len(strRTLFilename) < 1 Then
            SaveAsRTLFile()
            Exit Sub
        End If

        ' The stream below opens with FileMode.Create, so an existing file at this path is cut to
        ' zero length and fully rewritten, not appended to.
        ' fs = filestream
        Dim fs = New FileStream(strRTLFilename, FileMode.Create, FileAccess.Write)
        ' our file object - pass in the filestream
        objWriter = New System.IO.StreamWriter(fs)

        '----------------------------------------------
        '---Add metadata followed by raw data file to the RTL file---
        '----------------------------------------------
        objWriter.WriteLine("[PC Software Version]")
        ' Concatenating with an empty string turns each value into text. Numbers are written in
        ' their string form, and the boo flags further down are written as True or False.
        objWriter.WriteLine("" & intRTLPCDate & "")

        ' The section name includes strJALROTECMode, so this header's text changes with the mode.
        objWriter.WriteLine("[" & strJALROTECMode & " ARM Firmware Version]")
        objWriter.WriteLine("" & intRTLARMDate & "")

        objWriter.WriteLine("[Capture Date]")
        objWriter.WriteLine("" & strLastCaptureDate & "")
        objWriter.WriteLine("[Capture Time]")
        objWriter.WriteLine("" & strLastCaptureTime & "")
        objWriter.WriteLine("[Capture Duration (Secs)]")
        objWriter.WriteLine("" & lngLastCaptureRuntime & "")
        objWriter.WriteLine("[Changes]")
        objWriter.WriteLine("" & lngLastEventsDetected & "")
        objWriter.WriteLine("[Samples]")
        objWriter.WriteLine("" & lngLastSamplesTaken & "")
        objWriter.WriteLine("[Soak Rate]")
        ' The Double soak rate is written through the same string conversion, so its decimal
        ' separator follows the current culture.
        objWriter.WriteLine("" & dblLastSoakRate & "")
        objWriter.WriteLine("[Audio In 1 Threshold]")
        objWriter.WriteLine("" & intSTMAudioIn1 & "")
        objWriter.WriteLine("[Audio In 2 Threshold]")
        objWriter.WriteLine("" & intSTMAudioIn2 & "")
        objWriter.WriteLine("[Audio Out 1 Threshold]")
        objWriter.WriteLine("" & intSTMAudioOut1 & "")
        objWriter.WriteLine("[Audio Out 2 Threshold]")
        objWriter.WriteLine("" & intSTMAudioOut2 & "")
        objWriter.WriteLine("[Opto 1 Threshold]")
        objWriter.WriteLine("" & intSTMOpto1 & "")
        objWriter.WriteLine("[Opto 2 Threshold]")
        objWriter.WriteLine("" & intSTMOpto2 & "")
        objWriter.WriteLine("[Opto 3 Threshold]")
        objWriter.WriteLine("" & intSTMOpto3 & "")
        objWriter.WriteLine("[Opto 4 Threshold]")
        objWriter.WriteLine("" & intSTMOpto4 & "")
        objWriter.WriteLine("[Opto 1 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto1CorrectionOn & "")
        objWriter.WriteLine("[Opto 2 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto2CorrectionOn & "")
        objWriter.WriteLine("[Opto 3 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto3CorrectionOn & "")
        objWriter.WriteLine("[Opto 4 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto4CorrectionOn & "")

        ' --- ADDED 20120905 ---
        If intARMDate > 20120901 Then
            objWriter.WriteLine("[Audio In 1 Smoothing]")
            objWriter.WriteLine("" & booRTLAudio1CorrectionOn & "")
            objWriter.WriteLine("[Audio In 2 Smoothing]")
            objWriter.WriteLine("" & booRTLAudio2CorrectionOn & "")
        End If
        ' --- END ADD ---

        Dim i As Integer
        ' Refreshes strLineLabels from the scope's y-axis custom division texts before they are
        ' written. Indexes 0 through 19 must exist in CustomDivisions.
        For i = 0 To 19
            LabelsToLineDescriptions(frmScopeNEW.yAxis.CustomDivisions.Item(i).Text, i)
        Next

        ' Twenty label and description pairs follow with no bracketed headers, so only their
        ' position identifies them. Labels run 0 to 19, while descriptions within each group count
        ' down (Keypad 4 to 1, Opto 4 to 1, and so on).
        objWriter.WriteLine("" & strLineLabels(0) & "")
        objWriter.WriteLine("" & strRTLKeypad4Description & "")
        objWriter.WriteLine("" & strLineLabels(1) & "")
        objWriter.WriteLine("" & strRTLKeypad3Description & "")
        objWriter.WriteLine("" & strLineLabels(2) & "")
        objWriter.WriteLine("" & strRTLKeypad2Description & "")
        objWriter.WriteLine("" & strLineLabels(3) & "")
        objWriter.WriteLine("" & strRTLKeypad1Description & "")

        objWriter.WriteLine("" & strLineLabels(4) & "")
        objWriter.WriteLine("" & strRTLOpto4Description & "")
        objWriter.WriteLine("" & strLineLabels(5) & "")
        objWriter.WriteLine("" & strRTLOpto3Description & "")
        objWriter.WriteLine("" & strLineLabels(6) & "")
        objWriter.WriteLine("" & strRTLOpto2Description & "")
        objWriter.WriteLine("" & strLineLabels(7) & "")
        objWriter.WriteLine("" & strRTLOpto1Description & "")

        objWriter.WriteLine("" & strLineLabels(8) & "")
        objWriter.WriteLine("" & strRTLTTLIn2Description & "")
        objWriter.WriteLine("" & strLineLabels(9) & "")
        objWriter.WriteLine("" & strRTLTTLIn1Description & "")

        objWriter.WriteLine("" & strLineLabels(10) & "")
        objWriter.WriteLine("" & strRTLAudIn2Description & "")
        objWriter.WriteLine("" & strLineLabels(11) & "")
        objWriter.WriteLine("" & strRTLAudIn1Description & "")

        objWriter.WriteLine("" & strLineLabels(12) & "")
        objWriter.WriteLine("" & strRTLASC4Description & "")
        objWriter.WriteLine("" & strLineLabels(13) & "")
        objWriter.WriteLine("" & strRTLASC3Description & "")
        objWriter.WriteLine("" & strLineLabels(14) & "")
        objWriter.WriteLine("" & strRTLASC2Description & "")
        objWriter.WriteLine("" & strLineLabels(15) & "")
        objWriter.WriteLine("" & strRTLASC1Description & "")

        objWriter.WriteLine("" & strLineLabels(16) & "")
        objWriter.WriteLine("" & strRTLTTLOut2Description & "")
        objWriter.WriteLine("" & strLineLabels(17) & "")
        objWriter.WriteLine("" & strRTLTTLOut1Description & "")

        objWriter.WriteLine("" & strLineLabels(18) & "")
        objWriter.WriteLine("" & strRTLAudOut2Description & "")
        objWriter.WriteLine("" & strLineLabels(19) & "")
        objWriter.WriteLine("" & strRTLAudOut1Description & "")

        ' This marker has no brackets, unlike the others. The notes text goes out in one
        ' WriteLine, so any line breaks inside txtNotes carry into the file and change its line
        ' count.
        objWriter.WriteLine("Notes")
        objWriter.WriteLine("" & frmNotes.txtNotes.Text & "")
        ' Everything after this marker is raw data: the strRawData lines first, then the
        ' strRawDataTTLe lines directly after them, with nothing separating the two.
        objWriter.WriteLine("[Data]")

        '--- Write the raw data to the file ---
        For intLoopCounter = 1 To intLineCounter
            ' Indexing starts at 1, so element 0 is never written. When intLineCounter is 0, the
            ' loop body does not run and no main data lines are written.
            objWriter.WriteLine(strRawData(intLoopCounter))
        Next intLoopCounter

        ' The TTLe lines are appended straight after the main data, again from index 1. A zero
        ' count writes nothing.
        For intLoopCounter = 1 To intLineCounterTTLe
            objWriter.WriteLine(strRawDataTTLe(intLoopCounter))
        Next intLoopCounter

        '--- Close the RTL file ---
        objWriter.Close()
        ' StreamWriter.Close flushes the buffered text and also closes the FileStream it wraps, so
        ' fs.Close here finds the stream already closed.
        fs.Close()
        'The file has now been saved

    End Sub

    ''' <summary>
    ''' Writes the same header, label, notes and data layout as SaveRTLFile, but never writes the
    ''' Audio In smoothing sections, whatever intARMDate holds.
    ''' </summary>
    Sub SaveRTLFile_ORIGINAL()
        Dim intLoopCounter As Integer
        Dim objWriter As System.IO.StreamWriter

        If Len(strRTLFilename) < 1 Then
            SaveAsRTLFile()
            Exit Sub
        End If

        ' fs = filestream
        Dim fs = New FileStream(strRTLFilename, FileMode.Create, FileAccess.Write)
        ' our file object - pass in the filestream
        objWriter = New System.IO.StreamWriter(fs)

        '----------------------------------------------
        '---Add metadata followed by raw data file to the RTL file---
        '----------------------------------------------
        objWriter.WriteLine("[PC Software Version]")
        objWriter.WriteLine("" & intRTLPCDate & "")

        objWriter.WriteLine("[" & strJALROTECMode & " ARM Firmware Version]")
        objWriter.WriteLine("" & intRTLARMDate & "")

        objWriter.WriteLine("[Capture Date]")
        objWriter.WriteLine("" & strLastCaptureDate & "")
        objWriter.WriteLine("[Capture Time]")
        objWriter.WriteLine("" & strLastCaptureTime & "")
        objWriter.WriteLine("[Capture Duration (Secs)]")
        objWriter.WriteLine("" & lngLastCaptureRuntime & "")
        objWriter.WriteLine("[Changes]")
        objWriter.WriteLine("" & lngLastEventsDetected & "")
        objWriter.WriteLine("[Samples]")
        objWriter.WriteLine("" & lngLastSamplesTaken & "")
        objWriter.WriteLine("[Soak Rate]")
        objWriter.WriteLine("" & dblLastSoakRate & "")
        objWriter.WriteLine("[Audio In 1 Threshold]")
        objWriter.WriteLine("" & intSTMAudioIn1 & "")
        objWriter.WriteLine("[Audio In 2 Threshold]")
        objWriter.WriteLine("" & intSTMAudioIn2 & "")
        objWriter.WriteLine("[Audio Out 1 Threshold]")
        objWriter.WriteLine("" & intSTMAudioOut1 & "")
        objWriter.WriteLine("[Audio Out 2 Threshold]")
        objWriter.WriteLine("" & intSTMAudioOut2 & "")
        objWriter.WriteLine("[Opto 1 Threshold]")
        objWriter.WriteLine("" & intSTMOpto1 & "")
        objWriter.WriteLine("[Opto 2 Threshold]")
        objWriter.WriteLine("" & intSTMOpto2 & "")
        objWriter.WriteLine("[Opto 3 Threshold]")
        objWriter.WriteLine("" & intSTMOpto3 & "")
        objWriter.WriteLine("[Opto 4 Threshold]")
        objWriter.WriteLine("" & intSTMOpto4 & "")
        objWriter.WriteLine("[Opto 1 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto1CorrectionOn & "")
        objWriter.WriteLine("[Opto 2 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto2CorrectionOn & "")
        objWriter.WriteLine("[Opto 3 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto3CorrectionOn & "")
        objWriter.WriteLine("[Opto 4 Refreshes Blocked]")
        objWriter.WriteLine("" & booOpto4CorrectionOn & "")


        Dim i As Integer
        ' The labels are rebuilt from the scope axis here as well, just before the twenty pairs
        ' are written.
        For i = 0 To 19
            LabelsToLineDescriptions(frmScopeNEW.yAxis.CustomDivisions.Item(i).Text, i)
        Next

        objWriter.WriteLine("" & strLineLabels(0) & "")
        objWriter.WriteLine("" & strRTLKeypad4Description & "")
        objWriter.WriteLine("" & strLineLabels(1) & "")
        objWriter.WriteLine("" & strRTLKeypad3Description & "")
        objWriter.WriteLine("" & strLineLabels(2) & "")
        objWriter.WriteLine("" & strRTLKeypad2Description & "")
        objWriter.WriteLine("" & strLineLabels(3) & "")
        objWriter.WriteLine("" & strRTLKeypad1Description & "")

        objWriter.WriteLine("" & strLineLabels(4) & "")
        objWriter.WriteLine("" & strRTLOpto4Description & "")
        objWriter.WriteLine("" & strLineLabels(5) & "")
        objWriter.WriteLine("" & strRTLOpto3Description & "")
        objWriter.WriteLine("" & strLineLabels(6) & "")
        objWriter.WriteLine("" & strRTLOpto2Description & "")
        objWriter.WriteLine("" & strLineLabels(7) & "")
        objWriter.WriteLine("" & strRTLOpto1Description & "")

        objWriter.WriteLine("" & strLineLabels(8) & "")
        objWriter.WriteLine("" & strRTLTTLIn2Description & "")
        objWriter.WriteLine("" & strLineLabels(9) & "")
        objWriter.WriteLine("" & strRTLTTLIn1Description & "")

        objWriter.WriteLine("" & strLineLabels(10) & "")
        objWriter.WriteLine("" & strRTLAudIn2Description & "")
        objWriter.WriteLine("" & strLineLabels(11) & "")
        objWriter.WriteLine("" & strRTLAudIn1Description & "")

        objWriter.WriteLine("" & strLineLabels(12) & "")
        objWriter.WriteLine("" & strRTLASC4Description & "")
        objWriter.WriteLine("" & strLineLabels(13) & "")
        objWriter.WriteLine("" & strRTLASC3Description & "")
        objWriter.WriteLine("" & strLineLabels(14) & "")
        objWriter.WriteLine("" & strRTLASC2Description & "")
        objWriter.WriteLine("" & strLineLabels(15) & "")
        objWriter.WriteLine("" & strRTLASC1Description & "")

        objWriter.WriteLine("" & strLineLabels(16) & "")
        objWriter.WriteLine("" & strRTLTTLOut2Description & "")
        objWriter.WriteLine("" & strLineLabels(17) & "")
        objWriter.WriteLine("" & strRTLTTLOut1Description & "")

        objWriter.WriteLine("" & strLineLabels(18) & "")
        objWriter.WriteLine("" & strRTLAudOut2Description & "")
        objWriter.WriteLine("" & strLineLabels(19) & "")
        objWriter.WriteLine("" & strRTLAudOut1Description & "")

        objWriter.WriteLine("Notes")
        objWriter.WriteLine("" & frmNotes.txtNotes.Text & "")
        ' The data section layout matches SaveRTLFile: main raw lines from index 1, then the TTLe
        ' lines.
        objWriter.WriteLine("[Data]")

        '--- Write the raw data to the file ---
        For intLoopCounter = 1 To intLineCounter
            objWriter.WriteLine(strRawData(intLoopCounter))
        Next intLoopCounter

        For intLoopCounter = 1 To intLineCounterTTLe
            objWriter.WriteLine(strRawDataTTLe(intLoopCounter))
        Next intLoopCounter

        '--- Close the RTL file ---
        objWriter.Close()
        fs.Close()
        'The file has now been saved

    End Sub


    ''' <summary>
    ''' Opens a file chosen by the user and rebuilds all views from it. The dialog starts in the
    ''' folder of the last file, or in My Documents if none is set.
    ''' </summary>
    Sub OpenRTLFile()
        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        'New code for User
        If Len(strRTLFilename) < 1 Then
            OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            ' The folder is the full path with the short name's length cut off the end. For
            ' example, "C:\Data\run1.rtl" (16 characters) minus "run1.rtl" (8) leaves "C:\Data\".
            ' This relies on strShortRTLFilename being the tail of strRTLFilename, as set at 339.
            OpenFileDialog.InitialDirectory = Microsoft.VisualBasic.Left(strRTLFilename, Len(strRTLFilename) - Len(strShortRTLFilename))
        End If

        OpenFileDialog.FileName = ""
        OpenFileDialog.Filter = "Data Files (*.rtl)|*.rtl|All Files (*.*)|*.*"

        ' Everything down to Enable_Main_Interface runs only on OK. On cancel, only the cursor,
        ' status text and progress bar reset at the end runs.
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            ' Wait cursors go on each open form and on the notes box. The pan knob is also
            ' disabled, so it cannot be used during the load.
            Me.Cursor = Cursors.WaitCursor
            frmRawData.Cursor = Cursors.WaitCursor
            frmAnalysis.Cursor = Cursors.WaitCursor
            frmAnalysis.sprLineByLine.Cursor = Cursors.WaitCursor
            frmScopeNEW.Cursor = Cursors.WaitCursor
            frmNotes.Cursor = Cursors.WaitCursor
            frmNotes.txtNotes.Cursor = Cursors.WaitCursor
            frmScopeNEW.nobPanX.Cursor = Cursors.WaitCursor
            frmScopeNEW.nobPanX.Enabled = False

            Disable_Main_Interface()
            ' DoEvents lets the wait cursors and disabled menus paint before the long load holds
            ' the UI thread.
            System.Windows.Forms.Application.DoEvents()

            strRTLFilename = OpenFileDialog.FileName

            '--- Get just the filename from the fullpath ---
            Dim Pos As Integer
            ' InStrRev gives 0 when the path has no backslash. In that case strShortRTLFilename
            ' keeps its previous value. For "C:\Data\run1.rtl", Pos is 8, and Right takes 16 - 8 =
            ' 8 characters, giving "run1.rtl".
            Pos = InStrRev(strRTLFilename, "\")
            If Pos Then
                strShortRTLFilename = Microsoft.VisualBasic.Right(strRTLFilename, Len(strRTLFilename) - Pos)
            End If

            Me.Text = "GarmeNia - " & strShortRTLFilename
            ' Save stays disabled right after a load. The title bar and the Save As menu text both
            ' show the short name.
            SaveToolStripMenuItem.Enabled = False
            SaveToolStripButton.Enabled = False
            SaveAsToolStripMenuItem.Text = "Save " & strShortRTLFilename & " As..."
            intTotalNoOfAnalysisLines = 0
            lblStatusBarText.Text = "Loading raw data"
            lblStatusBarText.Invalidate()
            ' State is cleared before the new file is read. The analysis and opto correction run
            ' before ScopePlot, so the plot is drawn last, from the freshly loaded data.
            Call Clear_Variables()
            Call frmRawData.Load_Raw_Data_From_File()
            Call frmAnalysis.Analyze()
            Call frmAnalysis.OptoCorrection()
            Call frmScopeNEW.ScopePlot()

            ' Cursors and the pan knob are restored only after all four load steps have returned.
            Me.Cursor = Cursors.Default
            frmRawData.Cursor = Cursors.Default
            frmAnalysis.Cursor = Cursors.Default
            frmAnalysis.sprLineByLine.Cursor = Cursors.Default
            frmScopeNEW.Cursor = Cursors.Default
            frmNotes.Cursor = Cursors.Default
            frmNotes.txtNotes.Cursor = Cursors.Default
            frmScopeNEW.nobPanX.Cursor = Cursors.Default
            frmScopeNEW.nobPanX.Enabled = True

            ' The menus and toolbar come back only here, after the last load step returns.
            Enable_Main_Interface()
            System.Windows.Forms.Application.DoEvents()
        End If
        ' Runs on both OK and cancel, putting the status text back to Ready and the progress bar
        ' back to 0.
        Me.Cursor = Cursors.Default
        lblStatusBarText.Text = "Ready"
        lblStatusBarText.Invalidate()
        prgProgressBar.Value = 0
        prgProgressBar.Invalidate()

    End Sub

    ''' <summary>Locks the menus and toolbar while a long job runs.</summary>
    Public Sub Disable_Main_Interface()
        MenuStrip.Enabled = False
        ToolStrip.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables the menus and toolbar locked by Disable_Main_Interface. OpenRTLFile pairs the two
    ''' around its load steps.
    ''' </summary>
    Public Sub Enable_Main_Interface()
        MenuStrip.Enabled = True
        ToolStrip.Enabled = True
    End Sub

#End Region

#Region "Analysis Subroutines"

    ''' <summary>
    ''' Setting RowCount to 1 first means ClearRange covers just the one remaining row across every
    ''' column. Each of the three grids ends up with a single row and no rows from an earlier file.
    ''' </summary>
    Public Sub ClearSpreadsheets()
        frmRawData.fpRawData.Sheets(0).RowCount = 1
        frmRawData.fpRawData.Sheets(0).ClearRange(0, 0, frmRawData.fpRawData.Sheets(0).RowCount, frmRawData.fpRawData.Sheets(0).ColumnCount, True)
        frmRawData.fpRawDataTTL.Sheets(0).RowCount = 1
        frmRawData.fpRawDataTTL.Sheets(0).ClearRange(0, 0, frmRawData.fpRawDataTTL.Sheets(0).RowCount, frmRawData.fpRawDataTTL.Sheets(0).ColumnCount, True)
        frmAnalysis.fpLineByLine.Sheets(0).RowCount = 1
        frmAnalysis.fpLineByLine.Sheets(0).ClearRange(0, 0, frmAnalysis.fpLineByLine.Sheets(0).RowCount, frmAnalysis.fpLineByLine.Sheets(0).ColumnCount, True)
    End Sub

#End Region


End Class
