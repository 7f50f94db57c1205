' Sets up the main MDI window when it loads and handles menu and toolbar actions: copying sheet
' contents to the clipboard, opening a file, sending a command to the device, and saving a file
' under a new name. Loading reads the configuration first, attaches and arranges the raw data,
' analysis, scope and notes child forms, and enables extra menu items for one device mode. It then
' probes whether the configured serial port can be opened and keeps the result in
' booCOMPortOrJALROTECConnected, which the hardware menu handler checks. SaveAsRTLFile shares
' strRTLFilename and strShortRTLFilename with the load-time logic. It asks for a path and writes a
' text file of bracketed section headers, each followed by a value line, then label and
' description pairs, notes and raw data. The enabled state of the Save menu item decides whether
' live values or file-loaded values are written.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once as the main form loads. The mode checks below read strJALROTECMode after
    ''' LoadConfigSettings and after the optional mJALROTEC override, so the configuration call has
    ''' to stay first.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Call LoadConfigSettings which will populate the 'strJALROTECMode' variable
        Call LoadConfigSettings()
        ' intPCDate is converted to text for display. Invalidate queues a repaint so the new value
        ' shows once loading is done.
        txtPCVer.Text = intPCDate
        txtPCVer.Invalidate()

        'Initial Setup
        frmRawData.MdiParent = Me    'Raw Data window
        frmAnalysis.MdiParent = Me   'Analysis window
        frmScopeNEW.MdiParent = Me   'Scope window
        frmNotes.MdiParent = Me      'Notes window

        'Override the settings loaded above with those IF a UK BBTKv2 is connected
        If strJALROTECMode = "mBBTKv2" Then Call LoadConfigSettings_mJALROTEC()

        ' Each child is shown only after its MdiParent is set and after any mode override, so it
        ' opens inside this window with the final settings in place.
        frmScopeNEW.Show()
        frmAnalysis.Show()
        frmRawData.Show()
        frmRawData.Show_Interface_For_JALROTEC_Type()
        ' Tiling happens before frmNotes is shown, and frmNotes is then placed by hand rather than
        ' by the layout.
        LayoutMdi(MdiLayout.TileHorizontal)
        ' The raw data window is narrowed to leave a 470 pixel strip for the notes window. For
        ' example, a main form 1280 wide gives raw data a width of 810, and notes then takes the
        ' same top and height and starts at the raw data window's right edge.
        frmRawData.Width = Me.Width - 470
        frmNotes.Show()
        frmNotes.Top = frmRawData.Top
        frmNotes.Height = frmRawData.Height
        frmNotes.Left = frmRawData.Right

        'If the JALROTEC version is BBTKv2ELITE then we want to enable all of the new Elite Menu Items
        If strJALROTECMode = "BBTKv2ELITE" Then
            ' These seven Elite items are enabled only when the mode string is exactly
            ' "BBTKv2ELITE". In every other mode they keep the state they had before this handler
            ' ran.
            DigitalStimulusCaptureDSCToolStripMenuItem1.Enabled = True
            EliteEventGenerationEGToolStripMenuItem.Enabled = True
            EliteDigitalStimulusCaptureAndResponseDSCARToolStripMenuItem.Enabled = True
            EventGenerationPulseTrainEGPTToolStripMenuItem1.Enabled = True
            DigitalStimulusResponseEchoDSREToolStripMenuItem1.Enabled = True
            EliteInputLineCheckToolStripMenuItem.Enabled = True
            EliteOutputLineCheckToolStripMenuItem.Enabled = True
        End If

        'Initial status bar message and port settings
        'show ready message and display current COM port setting
        lblStatusBarText.Text = "Ready"
        ' The port is set to the configured name and baud rate, with no parity, one stop bit and 8
        ' data bits. Later handlers reuse this object and only reassign PortName before opening
        ' it.
        comPort.PortName = strCOMPort
        comPort.BaudRate = strBaudRate
        comPort.Parity = IO.Ports.Parity.None
        comPort.StopBits = IO.Ports.StopBits.One
        comPort.DataBits = 8
        ' DataReceived is raised as soon as any single byte arrives: ReceivedBytesThreshold keeps its
        ' default of 1. It is not assigned, as Mono implements neither its getter nor its setter.
        ' The device commands are sent only while the configured port could be opened here.
        Try
            ' The flag is set only after Open succeeds, so if any exception is caught it keeps its
            ' earlier value. The port is closed again at once so a handler that opens it later
            ' does not hit a port that is already open, which SerialPort rejects with an
            ' exception.
            comPort.Open()
            booCOMPortOrJALROTECConnected = True
            comPort.Close()
        Catch ex As Exception
        End Try

        'Force the scope's Y axis to include all of the text boxes
        Call frmScopeNEW.Format_Y_axis()

        'Enable Single Tick Mode
        tmrSTM.Enabled = True
        ' Both timers start last, after the layout and the port probe. Their ticks are delivered
        ' through the message loop, so neither can fire before this handler returns.
        tmrStartup.Enabled = True

    End Sub


    Private Sub tbbGeneralDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sends the text "ABOU" ending in a line feed, but only when the startup probe opened the
    ''' port. The port is opened just for this write and closed right after, matching the probe's
    ''' open-then-close pattern.
    ''' </summary>
    Private Sub AboutHardwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutHardwareToolStripMenuItem.Click

        If booCOMPortOrJALROTECConnected = True Then

            comPort.PortName = strCOMPort
            comPort.Open()
            comPort.Write("ABOU" + vbLf)
            comPort.Close()

        End If


    End Sub

    Private Sub ScopeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frmScopeNEW.Show()

    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click

        OpenRTLFile()


    End Sub

    Private Sub CopyRawDataToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyRawDataToClipboardToolStripMenuItem.Click

        ' The length check skips an empty raw data box, because Clipboard.SetText throws when
        ' given an empty string.
        If frmRawData.txtRawData.Text.Length > 0 Then
            Clipboard.SetText(frmRawData.txtRawData.Text, TextDataFormat.Text)
        End If

    End Sub

    Private Sub CopyRawDataSpreadsheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyRawDataSpreadsheetToolStripMenuItem.Click

        'Select All
        lblStatusBarText.Text = "Copying to clipboard..."
        ' Invalidate followed by DoEvents lets the status label repaint before the copy, which
        ' runs on the UI thread and blocks it. DoEvents also lets other queued events run during
        ' this time.
        lblStatusBarText.Invalidate()
        Application.DoEvents()
        ' Selects a block spanning the sheet's row count and column count, copies it with all copy
        ' options, then clears the selection so the sheet is not left highlighted.
        frmRawData.fpRawData.Sheets(0).AddSelection(-1, 0, frmRawData.fpRawData.Sheets(0).RowCount, frmRawData.fpRawData.Sheets(0).ColumnCount)
        frmRawData.fpRawData.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmRawData.fpRawData.Sheets(0).ClearSelection()
        ' The status goes back to "Ready" and is repainted the same way once the copy has
        ' finished.
        lblStatusBarText.Text = "Ready"
        lblStatusBarText.Invalidate()
        Application.DoEvents()

    End Sub

    Private Sub CopyLineByLineAnalysisToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyLineByLineAnalysisToClipboardToolStripMenuItem.Click

        'Select All
        lblStatusBarText.Text = "Copying to clipboard..."
        lblStatusBarText.Invalidate()
        Application.DoEvents()
        ' Works the same way as the raw data copy, but on the first sheet of the line-by-line
        ' analysis grid.
        frmAnalysis.fpLineByLine.Sheets(0).AddSelection(-1, 0, frmAnalysis.fpLineByLine.Sheets(0).RowCount, frmAnalysis.fpLineByLine.Sheets(0).ColumnCount)
        frmAnalysis.fpLineByLine.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmAnalysis.fpLineByLine.Sheets(0).ClearSelection()
        lblStatusBarText.Text = "Ready"
        lblStatusBarText.Invalidate()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Asks for a target path and writes a complete file there. If the dialog is cancelled, nothing
    ''' changes: the file names, menu texts and title stay as they were.
    ''' </summary>
    Private Sub SaveAsRTLFile()

        'This Save As... functionality allows the user to change the output filename/location
        'and/or save relevant variables into the RTL, rather than overwriting the input RTL

        Dim intCounter As Integer
        Dim intStartPos As Integer
        Dim ofdCommonDialog As New SaveFileDialog

        ' With no current file the dialog starts in My Documents. Otherwise it starts in the
        ' folder found by cutting the short name's length off the end of the full path. For
        ' example, "C:\Data\run1.rtl" (16 characters) minus "run1.rtl" (8) leaves "C:\Data\". This
        ' only works while strShortRTLFilename is the tail of strRTLFilename.
        If Len(strRTLFilename) < 1 Then
            ofdCommonDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            ofdCommonDialog.InitialDirectory = Microsoft.VisualBasic.Left(strRTLFilename, Len(strRTLFilename) - Len(strShortRTLFilename))
        End If

        'Filter on specific file types
        ofdCommonDialog.Filter = "Data Files (*.rtl)|*.rtl|All Files (*.*)|*.*"

        'Show Save dialog from the FORM level
        If ofdCommonDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            strRTLFilename = ofdCommonDialog.FileName
            ' InStrRev gives the 1-based position of the last backslash, and Right keeps what
            ' follows it. For "C:\Data\run1.rtl" the position is 8, so the last 16 - 8 = 8
            ' characters, "run1.rtl", are kept. With no backslash, the short name keeps its
            ' previous value.
            intStartPos = InStrRev(strRTLFilename, "\")
            If intStartPos <> 0 Then strShortRTLFilename = Microsoft.VisualBasic.Right(strRTLFilename, Len(strRTLFilename) - intStartPos)

            'Change the text of the menu item that allows the user to save
            SaveToolStripMenuItem.Text = "&Save " & strShortRTLFilename
            ' Both menu captions now name the chosen file. The ampersand in "&Save" marks S as the
            ' access key.
            SaveAsToolStripMenuItem.Text = "Save " & strShortRTLFilename & " As..."

            Dim SWriter As StreamWriter
            ' FileMode.Create empties an existing file or makes a new one. strRTLFilename has
            ' already been changed to the chosen path, so the shared name points at this file from
            ' here on.
            Dim FS As New FileStream(strRTLFilename, FileMode.Create, FileAccess.Write)
            ' Below, an enabled Save menu item selects the branch that writes live values
            ' (intPCDate, intARMDate, intSTM thresholds and booOpto flags). A disabled one selects
            ' the branch that writes the intRTL and booRTL copies held in memory. Both branches
            ' write the same sections in the same order.
            SWriter = New StreamWriter(FS)

            'DETERMINE IF THIS IS THE CAPTURE VS PLAYBACK SOFTWARE

            If SaveToolStripMenuItem.Enabled = True Then

                'Current software must be CAPTURE

                'WRITE CONFIG AND MISC SETTINGS

                ' Write Configuration and Settings.
                SWriter.WriteLine("[PC Software Version]")
                ' Each setting is a header line followed by one value line. Concatenating with ""
                ' turns numbers into text and Booleans into "True" or "False".
                SWriter.WriteLine("" & intPCDate)
                '28Oct2011
                SWriter.WriteLine("[" & strJALROTECMode & " ARM Firmware Version]")
                ' The header carries the current mode name. For example, mode "BBTKv2ELITE" gives
                ' "[BBTKv2ELITE ARM Firmware Version]".
                SWriter.WriteLine("" & intARMDate)

                'Write version control info to the RTL so each file saved can be traced back to the firmware version

                intRTLPCDate = intPCDate
                ' The live version numbers are copied into the intRTL variables so the in-memory
                ' file record matches what was just written. Those copies are what the other
                ' branch writes.
                intRTLARMDate = intARMDate

                'Write capture memos from a JALROTEC session to the RTL
                SWriter.WriteLine("[Capture Date]")
                ' Both branches write the capture memos from the same last-capture variables.
                SWriter.WriteLine("" & strLastCaptureDate)
                SWriter.WriteLine("[Capture Time]")
                SWriter.WriteLine("" & strLastCaptureTime)
                SWriter.WriteLine("[Capture Duration (Secs)]")
                SWriter.WriteLine("" & lngLastCaptureRuntime)
                SWriter.WriteLine("[Changes]")
                SWriter.WriteLine("" & lngLastEventsDetected)
                SWriter.WriteLine("[Samples]")
                SWriter.WriteLine("" & lngLastSamplesTaken)
                SWriter.WriteLine("[Soak Rate]")
                SWriter.WriteLine("" & dblLastSoakRate)

                'Write threshold settings/calibration to RTL
                SWriter.WriteLine("[Audio In 1 Threshold]")
                ' In this branch the thresholds and the Opto flags below come from the live intSTM
                ' and booOpto variables.
                SWriter.WriteLine("" & intSTMAudioIn1)
                SWriter.WriteLine("[Audio In 2 Threshold]")
                SWriter.WriteLine("" & intSTMAudioIn2)
                SWriter.WriteLine("[Audio Out 1 Threshold]")
                SWriter.WriteLine("" & intSTMAudioOut1)
                SWriter.WriteLine("[Audio Out 2 Threshold]")
                SWriter.WriteLine("" & intSTMAudioOut2)
                SWriter.WriteLine("[Opto 1 Threshold]")
                SWriter.WriteLine("" & intSTMOpto1)
                SWriter.WriteLine("[Opto 2 Threshold]")
                SWriter.WriteLine("" & intSTMOpto2)
                SWriter.WriteLine("[Opto 3 Threshold]")
                SWriter.WriteLine("" & intSTMOpto3)
                SWriter.WriteLine("[Opto 4 Threshold]")
                SWriter.WriteLine("" & intSTMOpto4)

                SWriter.WriteLine("[Opto 1 Refreshes Blocked]")
                SWriter.WriteLine("" & booOpto1CorrectionOn)
                SWriter.WriteLine("[Opto 2 Refreshes Blocked]")
                SWriter.WriteLine("" & booOpto2CorrectionOn)
                SWriter.WriteLine("[Opto 3 Refreshes Blocked]")
                SWriter.WriteLine("" & booOpto3CorrectionOn)
                SWriter.WriteLine("[Opto 4 Refreshes Blocked]")
                SWriter.WriteLine("" & booOpto4CorrectionOn)

                ' The two smoothing sections are written only when the firmware date is strictly
                ' greater than 20120901. When it equals 20120901, neither section appears in the
                ' file.
                If intARMDate > 20120901 Then
                    SWriter.WriteLine("[Audio In 1 Smoothing]")
                    SWriter.WriteLine("" & booRTLAudio1CorrectionOn)
                    SWriter.WriteLine("[Audio In 2 Smoothing]")
                    SWriter.WriteLine("" & booRTLAudio2CorrectionOn)
                End If

                'WRITE LABELS
                ' Write lines' descriptions

                For intLabel As Integer = 0 To 19

                    ' LabelsToLineDescriptions is called for every index from 0 to 19 with the
                    ' scope's current Y axis division text. These calls finish before any label
                    ' line is written.
                    Call LabelsToLineDescriptions(frmScopeNEW.yAxis.CustomDivisions(intLabel).Text, intLabel)

                Next intLabel


                ' These 20 label and description pairs have no section headers, so only their
                ' position identifies each line. Index 0 pairs with Keypad 4, and the pairs then
                ' run through Keypad 3 to 1, Opto 4 to 1, TTL In 2 and 1, Audio In 2 and 1, ASC 4
                ' to 1, TTL Out 2 and 1, and Audio Out 2 and 1.
                SWriter.WriteLine("" & strLineLabels(0))
                SWriter.WriteLine("" & strRTLKeypad4Description)
                SWriter.WriteLine("" & strLineLabels(1))
                SWriter.WriteLine("" & strRTLKeypad3Description)
                SWriter.WriteLine("" & strLineLabels(2))
                SWriter.WriteLine("" & strRTLKeypad2Description)
                SWriter.WriteLine("" & strLineLabels(3))
                SWriter.WriteLine("" & strRTLKeypad1Description)
                SWriter.WriteLine("" & strLineLabels(4))
                SWriter.WriteLine("" & strRTLOpto4Description)
                SWriter.WriteLine("" & strLineLabels(5))
                SWriter.WriteLine("" & strRTLOpto3Description)
                SWriter.WriteLine("" & strLineLabels(6))
                SWriter.WriteLine("" & strRTLOpto2Description)
                SWriter.WriteLine("" & strLineLabels(7))
                SWriter.WriteLine("" & strRTLOpto1Description)
                SWriter.WriteLine("" & strLineLabels(8))
                SWriter.WriteLine("" & strRTLTTLIn2Description)
                SWriter.WriteLine("" & strLineLabels(9))
                SWriter.WriteLine("" & strRTLTTLIn1Description)
                SWriter.WriteLine("" & strLineLabels(10))
                SWriter.WriteLine("" & strRTLAudIn2Description)
                SWriter.WriteLine("" & strLineLabels(11))
                SWriter.WriteLine("" & strRTLAudIn1Description)
                SWriter.WriteLine("" & strLineLabels(12))
                SWriter.WriteLine("" & strRTLASC4Description)
                SWriter.WriteLine("" & strLineLabels(13))
                SWriter.WriteLine("" & strRTLASC3Description)
                SWriter.WriteLine("" & strLineLabels(14))
                SWriter.WriteLine("" & strRTLASC2Description)
                SWriter.WriteLine("" & strLineLabels(15))
                SWriter.WriteLine("" & strRTLASC1Description)
                SWriter.WriteLine("" & strLineLabels(16))
                SWriter.WriteLine("" & strRTLTTLOut2Description)
                SWriter.WriteLine("" & strLineLabels(17))
                SWriter.WriteLine("" & strRTLTTLOut1Description)
                SWriter.WriteLine("" & strLineLabels(18))
                SWriter.WriteLine("" & strRTLAudOut2Description)
                SWriter.WriteLine("" & strLineLabels(19))
                SWriter.WriteLine("" & strRTLAudOut1Description)

            Else

                'Current software must be PLAYBACK

                'WRITE CONFIG AND MISC SETTINGS

                ' Write Configuration and Settings.
                SWriter.WriteLine("[PC Software Version]")
                ' In this branch the versions come from the intRTL copies rather than the live
                ' values.
                SWriter.WriteLine("" & intRTLPCDate)
                '28Oct2011
                If intRTLARMDate = 20120901 Then
                    SWriter.WriteLine("[ARM Firmware Version]")
                Else
                    SWriter.WriteLine("[" & strJALROTECMode & " ARM Firmware Version]")
                End If
                SWriter.WriteLine("" & intRTLARMDate)

                'Write capture memos from a JALROTEC session to the RTL
                SWriter.WriteLine("[Capture Date]")
                SWriter.WriteLine("" & strLastCaptureDate)
                SWriter.WriteLine("[Capture Time]")
                SWriter.WriteLine("" & strLastCaptureTime)
                SWriter.WriteLine("[Capture Duration (Secs)]")
                SWriter.WriteLine("" & lngLastCaptureRuntime)
                SWriter.WriteLine("[Changes]")
                SWriter.WriteLine("" & lngLastEventsDetected)
                SWriter.WriteLine("[Samples]")
                SWriter.WriteLine("" & lngLastSamplesTaken)
                SWriter.WriteLine("[Soak Rate]")
                SWriter.WriteLine("" & dblLastSoakRate)

                'Write threshold settings/calibration to RTL
                SWriter.WriteLine("[Audio In 1 Threshold]")
                ' The thresholds and the Opto flags below come from the intRTLSTM and booRTL
                ' copies.
                SWriter.WriteLine("" & intRTLSTMAudioIn1)
                SWriter.WriteLine("[Audio In 2 Threshold]")
                SWriter.WriteLine("" & intRTLSTMAudioIn2)
                SWriter.WriteLine("[Audio Out 1 Threshold]")
                SWriter.WriteLine("" & intRTLSTMAudioOut1)
                SWriter.WriteLine("[Audio Out 2 Threshold]")
                SWriter.WriteLine("" & intRTLSTMAudioOut2)
                SWriter.WriteLine("[Opto 1 Threshold]")
                SWriter.WriteLine("" & intRTLSTMOpto1)
                SWriter.WriteLine("[Opto 2 Threshold]")
                SWriter.WriteLine("" & intRTLSTMOpto2)
                SWriter.WriteLine("[Opto 3 Threshold]")
                SWriter.WriteLine("" & intRTLSTMOpto3)
                SWriter.WriteLine("[Opto 4 Threshold]")
                SWriter.WriteLine("" & intRTLSTMOpto4)

                SWriter.WriteLine("[Opto 1 Refreshes Blocked]")
                SWriter.WriteLine("" & booRTLOpto1CorrectionOn)
                SWriter.WriteLine("[Opto 2 Refreshes Blocked]")
                SWriter.WriteLine("" & booRTLOpto2CorrectionOn)
                SWriter.WriteLine("[Opto 3 Refreshes Blocked]")
                SWriter.WriteLine("" & booRTLOpto3CorrectionOn)
                SWriter.WriteLine("[Opto 4 Refreshes Blocked]")
                SWriter.WriteLine("" & booRTLOpto4CorrectionOn)

                ' The same strictly-greater test on 20120901 applies here, using the intRTL
                ' firmware date.
                If intRTLARMDate > 20120901 Then
                    SWriter.WriteLine("[Audio In 1 Smoothing]")
                    SWriter.WriteLine("" & booRTLAudio1CorrectionOn)
                    SWriter.WriteLine("[Audio In 2 Smoothing]")
                    SWriter.WriteLine("" & booRTLAudio2CorrectionOn)
                End If

                'WRITE LABELS
                ' Write lines' descriptions

                For intLabel As Integer = 0 To 19

                    ' As in the other branch, the label calls take the scope's current axis text.
                    ' Labels edited on the scope are therefore saved here too.
                    Call LabelsToLineDescriptions(frmScopeNEW.yAxis.CustomDivisions(intLabel).Text, intLabel)

                Next intLabel

                SWriter.WriteLine("" & strLineLabels(0))
                SWriter.WriteLine("" & strRTLKeypad4Description)
                SWriter.WriteLine("" & strLineLabels(1))
                SWriter.WriteLine("" & strRTLKeypad3Description)
                SWriter.WriteLine("" & strLineLabels(2))
                SWriter.WriteLine("" & strRTLKeypad2Description)
                SWriter.WriteLine("" & strLineLabels(3))
                SWriter.WriteLine("" & strRTLKeypad1Description)
                SWriter.WriteLine("" & strLineLabels(4))
                SWriter.WriteLine("" & strRTLOpto4Description)
                SWriter.WriteLine("" & strLineLabels(5))
                SWriter.WriteLine("" & strRTLOpto3Description)
                SWriter.WriteLine("" & strLineLabels(6))
                SWriter.WriteLine("" & strRTLOpto2Description)
                SWriter.WriteLine("" & strLineLabels(7))
                SWriter.WriteLine("" & strRTLOpto1Description)
                SWriter.WriteLine("" & strLineLabels(8))
                SWriter.WriteLine("" & strRTLTTLIn2Description)
                SWriter.WriteLine("" & strLineLabels(9))
                SWriter.WriteLine("" & strRTLTTLIn1Description)
                SWriter.WriteLine("" & strLineLabels(10))
                SWriter.WriteLine("" & strRTLAudIn2Description)
                SWriter.WriteLine("" & strLineLabels(11))
                SWriter.WriteLine("" & strRTLAudIn1Description)
                SWriter.WriteLine("" & strLineLabels(12))
                SWriter.WriteLine("" & strRTLASC4Description)
                SWriter.WriteLine("" & strLineLabels(13))
                SWriter.WriteLine("" & strRTLASC3Description)
                SWriter.WriteLine("" & strLineLabels(14))
                SWriter.WriteLine("" & strRTLASC2Description)
                SWriter.WriteLine("" & strLineLabels(15))
                SWriter.WriteLine("" & strRTLASC1Description)
                SWriter.WriteLine("" & strLineLabels(16))
                SWriter.WriteLine("" & strRTLTTLOut2Description)
                SWriter.WriteLine("" & strLineLabels(17))
                SWriter.WriteLine("" & strRTLTTLOut1Description)
                SWriter.WriteLine("" & strLineLabels(18))
                SWriter.WriteLine("" & strRTLAudOut2Description)
                SWriter.WriteLine("" & strLineLabels(19))
                SWriter.WriteLine("" & strRTLAudOut1Description)

            End If

            'WRITE NOTES
            SWriter.WriteLine("[Notes]")
            ' The notes text is written exactly as it stands. If it spans several lines, all of
            ' them come before the "[Data]" header.
            SWriter.WriteLine("" & frmNotes.txtNotes.Text)


            'WRITE RAW DATA

            'Then show the [Data] string
            SWriter.WriteLine("[Data]")

            'Initialise intCounter control variable
            For intCounter = 1 To intLineCounter

                'Write current element of array strRawData
                SWriter.WriteLine(strRawData(intCounter))

            Next intCounter


            ' After the intLineCounter lines of strRawData (written from index 1, so index 0 is
            ' never written), the intLineCounterTTLe lines of strRawDataTTLe follow under the same
            ' "[Data]" header with no separator. For example, counts of 3 and 2 give 5 data lines,
            ' and a count of 0 adds nothing.
            For intCounter = 1 To intLineCounterTTLe

                'Write current element of array strRawData
                SWriter.WriteLine(strRawDataTTLe(intCounter))

            Next intCounter

            ' Closing the StreamWriter flushes its buffered text into FS. Closing FS afterwards
            ' has no further effect.
            SWriter.Close()
            FS.Close()

            ' The window title changes only after the whole file has been written.
            Me.Text = "GarmeNia - " & strShortRTLFilename

        End If

    End Sub

End Class
