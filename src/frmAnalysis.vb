Imports FarPoint.Win.Spread

''' <summary>
''' The line-by-line analysis: every event (On, Off, Duration) of every scope line (layout in shared/PROJECT.md).
''' </summary>
Public Class frmAnalysis
    Inherits Form

    Friend WithEvents fpLineByLine As FpSpread

    ' The events of scope lines 1..36 found by Analyze: On times, and the Off times of those that ended (mS).
    Private dblOn(36), dblOff(36) As List(Of Double)

    Public Sub New()
        fpLineByLine = New FpSpread With {.Dock = DockStyle.Fill}
        Controls.Add(fpLineByLine)
        Text = "Analysis"
    End Sub

    Friend ReadOnly Property sprLineByLine As SheetView
        Get
            Return fpLineByLine.Sheets(0)
        End Get
    End Property

    Private Sub frmAnalysis_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Prepare_Analysis_Spreadsheet()
    End Sub

    ''' <summary>108 columns, On/Off/Duration for each scope line, and one empty row.</summary>
    Public Sub Prepare_Analysis_Spreadsheet()
        sprLineByLine.ColumnCount = 108
        sprLineByLine.RowCount = 0
        sprLineByLine.RowCount = 1
        For intLine As Integer = 1 To 36
            Dim intColumn As Integer = intScopeLineSpreadsheetColOnset(intLine)
            sprLineByLine.ColumnHeader.Cells(0, intColumn).Text = strScopeLineLabelConfig(intLine) & " On (mS)"
            sprLineByLine.ColumnHeader.Cells(0, intColumn + 1).Text = strScopeLineLabelConfig(intLine) & " Off (mS)"
            sprLineByLine.ColumnHeader.Cells(0, intColumn + 2).Text = strScopeLineLabelConfig(intLine) & " Duration (mS)"
        Next
    End Sub

    ''' <summary>Finds each line's events in the data lines and writes them to the sheet.</summary>
    Public Sub Analyze()
        For intLine As Integer = 1 To 36
            dblOn(intLine) = New List(Of Double)
            dblOff(intLine) = New List(Of Double)
        Next
        FindEvents(strRawData, intLineCounter, 1, 20)
        FindEvents(strRawDataTTLe, intLineCounterTTLe, 21, 16)
        WriteEvents()
    End Sub

    Private Sub FindEvents(ByVal strData() As String, ByVal intCount As Integer, ByVal intFirstLine As Integer, ByVal intLines As Integer)
        Dim chrLast(intLines - 1) As Char
        For intColumn As Integer = 0 To intLines - 1
            chrLast(intColumn) = "0"c
        Next
        For intRow As Integer = 1 To intCount
            Dim dblTime As Double = Val(strData(intRow).Substring(intLines + 1)) / 1000
            For intColumn As Integer = 0 To intLines - 1
                Dim chrState As Char = strData(intRow)(intColumn)
                If chrState = "1"c AndAlso chrLast(intColumn) = "0"c Then dblOn(intFirstLine + intColumn).Add(dblTime)
                If chrState = "0"c AndAlso chrLast(intColumn) = "1"c Then dblOff(intFirstLine + intColumn).Add(dblTime)
                chrLast(intColumn) = chrState
            Next
            MainProgressBar(intRow, intCount)
        Next
    End Sub

    Private Sub WriteEvents()
        intTotalNoOfAnalysisLines = 0
        For intLine As Integer = 1 To 36
            intTotalNoOfAnalysisLines = Math.Max(intTotalNoOfAnalysisLines, dblOn(intLine).Count)
        Next
        sprLineByLine.RowCount = 0
        sprLineByLine.RowCount = intTotalNoOfAnalysisLines
        For intLine As Integer = 1 To 36
            WriteLine(intLine)
        Next
    End Sub

    Private Sub WriteLine(ByVal intLine As Integer)
        Dim intColumn As Integer = intScopeLineSpreadsheetColOnset(intLine)
        For intEvent As Integer = 0 To dblOn(intLine).Count - 1
            sprLineByLine.Cells(intEvent, intColumn).Value = Format(dblOn(intLine)(intEvent), "0.000")
            If intEvent < dblOff(intLine).Count Then
                sprLineByLine.Cells(intEvent, intColumn + 1).Value = Format(dblOff(intLine)(intEvent), "0.000")
                sprLineByLine.Cells(intEvent, intColumn + 2).Value = Format(dblOff(intLine)(intEvent) - dblOn(intLine)(intEvent), "0.000")
            End If
        Next
    End Sub

    ''' <summary>
    ''' On an Opto line whose refreshes are blocked, an event that starts less than intOptoBlockingCorrection mS
    ''' after the previous one ended is a screen refresh: the two become one event.
    ''' </summary>
    Public Sub OptoCorrection()
        If dblOn(1) Is Nothing Then Exit Sub
        Dim booBlocked() As Boolean = {False, booRTLOpto1CorrectionOn, booRTLOpto2CorrectionOn, booRTLOpto3CorrectionOn, booRTLOpto4CorrectionOn}
        Dim booMerged As Boolean = False
        For intLine As Integer = 1 To 36
            Dim strLabel As String = strScopeLineLabelConfig(intLine)
            If Not strLabel Like "Opto [1-4]" OrElse Not booBlocked(Val(Mid(strLabel, 6))) Then Continue For
            Dim intEvent As Integer = 1
            Do While intEvent < dblOn(intLine).Count
                If dblOn(intLine)(intEvent) - dblOff(intLine)(intEvent - 1) < intOptoBlockingCorrection Then
                    dblOn(intLine).RemoveAt(intEvent)
                    dblOff(intLine).RemoveAt(intEvent - 1)
                    booMerged = True
                Else
                    intEvent += 1
                End If
            Loop
        Next
        ' Analyze has already written the sheet; it is rewritten only when events were merged.
        If booMerged Then WriteEvents()
    End Sub

End Class
