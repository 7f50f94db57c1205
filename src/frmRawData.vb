Imports System.IO
Imports FarPoint.Win.Spread

''' <summary>
''' The raw data of the open capture: the data lines as text and as sheets (layout in shared/PROJECT.md).
''' </summary>
Public Class frmRawData
    Inherits Form

    Friend WithEvents txtRawData As TextBox
    Friend WithEvents txtRawDataTTL As TextBox
    Friend WithEvents fpRawData As FpSpread
    Friend WithEvents fpRawDataTTL As FpSpread

    Private Const ARMSectionSuffix As String = " ARM Firmware Version]"

    Public Sub New()
        fpRawData = New FpSpread With {.Dock = DockStyle.Fill}
        fpRawDataTTL = New FpSpread With {.Dock = DockStyle.Bottom, .Height = 150}
        txtRawData = New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Left, .Width = 200, .ReadOnly = True, .MaxLength = 0, .WordWrap = False}
        txtRawDataTTL = New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Left, .Width = 160, .ReadOnly = True, .MaxLength = 0, .WordWrap = False}
        ' WinForms docks from the last control in the collection back to the first, so txtRawData
        ' takes the far left, txtRawDataTTL sits beside it, fpRawDataTTL takes the bottom of what
        ' remains and fpRawData fills the rest; reordering this array changes the layout.
        Controls.AddRange(New Control() {fpRawData, fpRawDataTTL, txtRawDataTTL, txtRawData})
        Text = "Raw Data"
        ' Runs during construction, so strJALROTECMode, strScopeLineLabelConfig and frmMain's menu
        ' items must already be usable when this form is first created.
        Show_Interface_For_JALROTEC_Type()
    End Sub

    Friend ReadOnly Property sprRawData As SheetView
        Get
            Return fpRawData.Sheets(0)
        End Get
    End Property

    Friend ReadOnly Property sprRawDataTTL As SheetView
        Get
            Return fpRawDataTTL.Sheets(0)
        End Get
    End Property

    ''' <summary>Sets the sheets' headers from the scope line labels; the TTLe lines and their menu items show only in BBTKv2ELITE mode.</summary>
    Public Sub Show_Interface_For_JALROTEC_Type()
        SetHeaders(sprRawData, 1, 20)
        SetHeaders(sprRawDataTTL, 21, 16)
        ' An exact, case-sensitive match; any other mode hides the TTLe sheet and text and
        ' disables both TTLe menu items.
        Dim booElite As Boolean = (strJALROTECMode = "BBTKv2ELITE")
        fpRawDataTTL.Visible = booElite
        txtRawDataTTL.Visible = booElite
        frmMain.ExportRawTTLeDataToTABFileToolStripMenuItem.Enabled = booElite
        frmMain.CopyRawTTLeSpreadsheetToClipboardToolStripMenuItem.Enabled = booElite
    End Sub

    Private Sub SetHeaders(ByVal sheet As SheetView, ByVal intFirstLine As Integer, ByVal intLines As Integer)
        Dim strTimeHeaders() As String = {"Time (uS)", "Time (mS)", "Time (HH:MM:SS.mS)", "Delta (mS)"}
        ' Each sheet has one column per line plus four time columns, matching FillSheet's layout:
        ' the main sheet has 24 columns, and its time columns are 20 to 23.
        sheet.ColumnCount = intLines + 4
        For intColumn As Integer = 0 To intLines - 1
            sheet.ColumnHeader.Cells(0, intColumn).Text = strScopeLineLabelConfig(intFirstLine + intColumn)
        Next
        For intColumn As Integer = 0 To 3
            sheet.ColumnHeader.Cells(0, intLines + intColumn).Text = strTimeHeaders(intColumn)
        Next
    End Sub

    ''' <summary>Reads strRTLFilename (layout in shared/PROJECT.md) into the capture's variables, texts and sheets.</summary>
    Public Sub Load_Raw_Data_From_File()
        Dim strLines() As String = File.ReadAllLines(strRTLFilename)
        ' The notes header may appear with or without brackets, and the first match anywhere in
        ' the file counts.
        Dim intNotes As Integer = Array.FindIndex(strLines, Function(l) l = "[Notes]" OrElse l = "Notes")
        Dim intData As Integer = Array.IndexOf(strLines, "[Data]")
        ' A missing [Data] header means there are no data lines, and a missing notes header moves
        ' the end of the header area to the data header.
        If intData < 0 Then intData = strLines.Length
        If intNotes < 0 Then intNotes = intData

        ' Header sections: a [Name] line, then its value.
        Dim Section = Function(strName As String) As String
                          ' The search covers only lines before the notes header and returns
                          ' Nothing when the section is absent or is the file's last line.
                          Dim intAt As Integer = Array.IndexOf(strLines, strName, 0, intNotes)
                          If intAt < 0 OrElse intAt + 1 >= strLines.Length Then Return Nothing
                          Return strLines(intAt + 1)
                      End Function
        intRTLPCDate = Val(Section("[PC Software Version]"))
        ' The ARM header carries the mode name, so it is found by its ends rather than by an exact
        ' name, again only before the notes header.
        Dim intARM As Integer = Array.FindIndex(strLines, 0, intNotes, Function(l) l.StartsWith("[") AndAlso l.EndsWith("ARM Firmware Version]"))
        If intARM >= 0 Then
            ' The mode is the text between the bracket and the suffix: for "[BBTKv2ELITE ARM
            ' Firmware Version]" (34 characters) Substring(1, 34 - 22 - 1) gives "BBTKv2ELITE". A
            ' header without the space before "ARM" fails this check and leaves the mode
            ' unchanged, but its version line is still read.
            If strLines(intARM).EndsWith(ARMSectionSuffix) Then
                strLastFileJALROTECMode = strLines(intARM).Substring(1, strLines(intARM).Length - ARMSectionSuffix.Length - 1)
                strJALROTECMode = strLastFileJALROTECMode
            End If
            If intARM + 1 < strLines.Length Then intRTLARMDate = Val(strLines(intARM + 1))
        End If
        ' Concatenating with "" turns a missing section (Nothing) into an empty string.
        strLastCaptureDate = "" & Section("[Capture Date]")
        strLastCaptureTime = "" & Section("[Capture Time]")
        lngLastCaptureRuntime = Val(Section("[Capture Duration (Secs)]"))
        lngLastEventsDetected = Val(Section("[Changes]"))
        lngLastSamplesTaken = Val(Section("[Samples]"))
        dblLastSoakRate = Val(Section("[Soak Rate]"))
        intRTLSTMAudioIn1 = Val(Section("[Audio In 1 Threshold]"))
        intRTLSTMAudioIn2 = Val(Section("[Audio In 2 Threshold]"))
        intRTLSTMAudioOut1 = Val(Section("[Audio Out 1 Threshold]"))
        intRTLSTMAudioOut2 = Val(Section("[Audio Out 2 Threshold]"))
        intRTLSTMOpto1 = Val(Section("[Opto 1 Threshold]"))
        intRTLSTMOpto2 = Val(Section("[Opto 2 Threshold]"))
        intRTLSTMOpto3 = Val(Section("[Opto 3 Threshold]"))
        intRTLSTMOpto4 = Val(Section("[Opto 4 Threshold]"))
        ' A missing section keeps the flag's current value; otherwise only a value equal to "True"
        ' after trimming, ignoring case, gives True, so " TRUE " is True and "1" is False.
        Dim Flag = Function(strName As String, booNow As Boolean) As Boolean
                       Dim strValue As String = Section(strName)
                       If strValue Is Nothing Then Return booNow
                       Return String.Compare(strValue.Trim, "True", True) = 0
                   End Function
        booRTLOpto1CorrectionOn = Flag("[Opto 1 Refreshes Blocked]", booRTLOpto1CorrectionOn)
        booRTLOpto2CorrectionOn = Flag("[Opto 2 Refreshes Blocked]", booRTLOpto2CorrectionOn)
        booRTLOpto3CorrectionOn = Flag("[Opto 3 Refreshes Blocked]", booRTLOpto3CorrectionOn)
        booRTLOpto4CorrectionOn = Flag("[Opto 4 Refreshes Blocked]", booRTLOpto4CorrectionOn)
        booRTLAudio1CorrectionOn = Flag("[Audio In 1 Smoothing]", booRTLAudio1CorrectionOn)
        booRTLAudio2CorrectionOn = Flag("[Audio In 2 Smoothing]", booRTLAudio2CorrectionOn)
        ' Called after the mode may have been replaced from the file, so it sees the file's mode.
        frmMain.CheckInterfaceType()

        ' The 20 label/description pairs just before the notes header, in the fixed order.
        If intNotes >= 40 Then
            Dim strDescriptions(19) As String
            For intPair As Integer = 0 To 19
                strDescriptions(intPair) = strLines(intNotes - 40 + 2 * intPair + 1)
            Next
            strRTLKeypad4Description = strDescriptions(0)
            strRTLKeypad3Description = strDescriptions(1)
            strRTLKeypad2Description = strDescriptions(2)
            strRTLKeypad1Description = strDescriptions(3)
            strRTLOpto4Description = strDescriptions(4)
            strRTLOpto3Description = strDescriptions(5)
            strRTLOpto2Description = strDescriptions(6)
            strRTLOpto1Description = strDescriptions(7)
            strRTLTTLIn2Description = strDescriptions(8)
            strRTLTTLIn1Description = strDescriptions(9)
            strRTLAudIn2Description = strDescriptions(10)
            strRTLAudIn1Description = strDescriptions(11)
            strRTLASC4Description = strDescriptions(12)
            strRTLASC3Description = strDescriptions(13)
            strRTLASC2Description = strDescriptions(14)
            strRTLASC1Description = strDescriptions(15)
            strRTLTTLOut2Description = strDescriptions(16)
            strRTLTTLOut1Description = strDescriptions(17)
            strRTLAudOut2Description = strDescriptions(18)
            strRTLAudOut1Description = strDescriptions(19)
        End If

        ' Math.Min gives empty notes when the notes header is missing (intNotes = intData) or
        ' comes after [Data]; otherwise the notes are every line between the two headers.
        Dim intNotesStart As Integer = Math.Min(intNotes + 1, intData)
        frmNotes.txtNotes.Text = String.Join(vbCrLf, strLines, intNotesStart, intData - intNotesStart)

        ' Data lines: 20 (main) or 16 (TTLe) state characters, a space, the time in microseconds.
        Dim strAllLines As New List(Of String)
        ' Both arrays are filled from index 1, and index 0 is never written here.
        intLineCounter = 0
        intLineCounterTTLe = 0
        For intLine As Integer = intData + 1 To strLines.Length - 1
            Dim strLine As String = strLines(intLine).Trim
            Dim intSpace As Integer = strLine.IndexOf(" "c)
            ' A line needs a space followed by a number, and every character before that space
            ' must be 0 or 1; Trim("0"c, "1"c) leaves nothing only in that case.
            If intSpace < 0 OrElse Not IsNumeric(strLine.Substring(intSpace + 1)) Then Continue For
            If strLine.Substring(0, intSpace).Trim("0"c, "1"c) <> "" Then Continue For
            ' The position of the space chooses the sheet: "00000000000000000001 1500" has its
            ' space at 20 and goes to the main data, a space at 16 goes to the TTLe data, and any
            ' other width is dropped.
            If intSpace = 20 Then
                intLineCounter += 1
                strRawData(intLineCounter) = strLine
            ElseIf intSpace = 16 Then
                intLineCounterTTLe += 1
                strRawDataTTLe(intLineCounterTTLe) = strLine
            Else
                Continue For
            End If
            ' Only accepted lines are kept, both kinds mixed in file order, so lngEventsLoaded
            ' counts main and TTLe lines together.
            strAllLines.Add(strLine)
        Next
        lngEventsLoaded = strAllLines.Count
        txtRawData.Text = String.Join(vbCrLf, strRawData, 1, CInt(intLineCounter))
        txtRawDataTTL.Text = String.Join(vbCrLf, strRawDataTTLe, 1, CInt(intLineCounterTTLe))
        frmMain.txtSourceRawData.Text = String.Join(vbCrLf, strAllLines)

        FillSheet(sprRawData, strRawData, intLineCounter, 20)
        FillSheet(sprRawDataTTL, strRawDataTTLe, intLineCounterTTLe, 16)
    End Sub

    ''' <summary>
    ''' Row r comes from strData(r + 1); the time is the number after the state characters. For
    ''' times 1500 then 4000 µs, the mS column shows 1.000-style values 1.500 and 4.000, and Delta
    ''' shows 1.500 and 2.500, because the first row's delta is measured from 0.
    ''' </summary>
    Private Sub FillSheet(ByVal sheet As SheetView, ByVal strData() As String, ByVal intCount As Integer, ByVal intLines As Integer)
        Dim lngLastTime As Long = 0
        ' Dropping to zero rows first discards the previous capture's rows before the sheet is
        ' sized for this one.
        sheet.RowCount = 0
        sheet.RowCount = intCount
        For intRow As Integer = 0 To intCount - 1
            Dim strLine As String = strData(intRow + 1)
            Dim lngTime As Long = Val(strLine.Substring(intLines + 1))
            For intColumn As Integer = 0 To intLines - 1
                sheet.Cells(intRow, intColumn).Value = strLine.Substring(intColumn, 1)
            Next
            sheet.Cells(intRow, intLines).Value = CStr(lngTime)
            sheet.Cells(intRow, intLines + 1).Value = Format(lngTime / 1000, "0.000")
            sheet.Cells(intRow, intLines + 2).Value = ToHMSmS(lngTime)
            sheet.Cells(intRow, intLines + 3).Value = Format((lngTime - lngLastTime) / 1000, "0.000")
            lngLastTime = lngTime
            ' Reports progress once per row, as rows done out of intCount.
            MainProgressBar(intRow + 1, intCount)
        Next
    End Sub

    ''' <summary>File > Export All Raw Data to TXT File: the main sheet, then the TTLe sheet, each a heading line and its rows, tab-delimited.</summary>
    Public Sub Export_Raw_Data_From_Sheets()
        Dim dlgSave As New SaveFileDialog

        ' With no file loaded the dialog opens in Documents; otherwise it cuts
        ' strShortRTLFilename's length off the end of the full path, so "C:\caps\run.rtl" with
        ' "run.rtl" gives "C:\caps\".
        If Len(strRTLFilename) < 1 Then
            dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            dlgSave.InitialDirectory = Microsoft.VisualBasic.Left(strRTLFilename, Len(strRTLFilename) - Len(strShortRTLFilename))
        End If
        dlgSave.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If dlgSave.ShowDialog(Me) = DialogResult.OK Then
            ' False overwrites any existing file. The TTLe sheet is written even when it is
            ' hidden, so in that mode it still adds its heading line.
            Using sw As New StreamWriter(dlgSave.FileName, False)
                WriteSheet(sw, sprRawData)
                WriteSheet(sw, sprRawDataTTL)
            End Using
        End If
    End Sub

    Private Sub WriteSheet(ByVal sw As StreamWriter, ByVal sheet As SheetView)
        Dim strFields As New List(Of String)
        For intColumn As Integer = 0 To sheet.ColumnCount - 1
            ' Line breaks inside a heading become spaces, so each heading line stays on one line
            ' of the file.
            strFields.Add(Replace(sheet.ColumnHeader.Cells(0, intColumn).Text, vbCrLf, " "))
        Next
        sw.WriteLine(String.Join(vbTab, strFields))
        For intRow As Integer = 0 To sheet.RowCount - 1
            strFields.Clear()
            For intColumn As Integer = 0 To sheet.ColumnCount - 1
                strFields.Add(Trim(sheet.Cells(intRow, intColumn).Value))
            Next
            sw.WriteLine(String.Join(vbTab, strFields))
        Next
    End Sub

End Class
