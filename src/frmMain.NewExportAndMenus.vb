' Runs the main window's file, export, tool and module commands, and resets the session to an
' empty state. New and Close both go through NewOrClose. It reloads menu check marks from the
' intConfig settings, clears the raw-data, TTL and line-by-line grids and the scope graph, and
' rebuilds the interface when the last interface type no longer matches the startup mode. The
' three tab exports follow one pattern: choose a file beside the current RTL file, write a heading
' row, then write one tab-joined line per grid row. Module commands call DisableModuleButtons with
' a module code before opening that module's form, and the hardware commands open comPort and
' write short commands to it. Shared fields such as strRTLFilename, strShortRTLFilename,
' strJALROTECMode and strLastIterfaceType tie these commands to the other forms.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brings the application back to a no-file state, restoring the title, Save captions and
    ''' module menus, reloading correction flags from configuration and emptying every grid, text
    ''' box and graph the session filled. It is the shared target of the New and Close buttons and
    ''' menu items.
    ''' </summary>
    Public Sub NewOrClose()
        Me.Text = "GarmeNia"
        SaveToolStripMenuItem.Text = "&Save"
        SaveToolStripMenuItem.Enabled = True
        SaveToolStripButton.Enabled = True

        EventGenerationEGToolStripMenuItem.Enabled = True
        DigitalStimulusCaptureAndResponseDSCARToolStripMenuItem.Enabled = True
        EventGenerationPulseTrainEGPTToolStripMenuItem.Enabled = True

        DigitalStimulusCaptureDSCToolStripMenuItem.Enabled = True
        EventGenerationPulseTrainEGPTToolStripMenuItem.Enabled = True
        DigitalStimulusResponseEchoDSREToolStripMenuItem.Enabled = True

        ' The "all optos" item is unchecked first and then checked again below only if all four
        ' per-opto flags come out True. A stale check from the previous session therefore cannot
        ' survive.
        RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = False
        ' The Integer settings convert implicitly to Boolean, so any nonzero configuration value
        ' checks the item and turns that opto's correction flag on. Zero leaves both off.
        BlockOpto1ToolStripMenuItem.Checked = intConfigOpto1RefreshBlock
        BlockOpto2ToolStripMenuItem.Checked = intConfigOpto2RefreshBlock
        BlockOpto3ToolStripMenuItem.Checked = intConfigOpto3RefreshBlock
        BlockOpto4ToolStripMenuItem.Checked = intConfigOpto4RefreshBlock
        booOpto1CorrectionOn = intConfigOpto1RefreshBlock
        booOpto2CorrectionOn = intConfigOpto2RefreshBlock
        booOpto3CorrectionOn = intConfigOpto3RefreshBlock
        booOpto4CorrectionOn = intConfigOpto4RefreshBlock

        If booOpto1CorrectionOn = True And booOpto2CorrectionOn = True And booOpto3CorrectionOn = True And booOpto4CorrectionOn = True Then
            RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = True
        End If

        ' The same rule as the optos applies to the two mics: each item and flag follows its own
        ' setting, and BothMics is checked only when both flags are True.
        Mic1ToolStripMenuItem.Checked = intConfigAudio1Correction
        Mic2ToolStripMenuItem.Checked = intConfigAudio2Correction
        booAudio1CorrectionOn = intConfigAudio1Correction
        booAudio2CorrectionOn = intConfigAudio2Correction
        BothMicsToolStripMenuItem.Checked = False
        If booAudio1CorrectionOn = True And booAudio2CorrectionOn = True Then
            BothMicsToolStripMenuItem.Checked = True
        End If

        SaveAsToolStripMenuItem.Text = "Save As..."

        ' Configuration is reloaded only when the current mode string matches this one literal.
        ' Any other mode keeps the settings already in memory.
        If strJALROTECMode = "mBBTKv2" Then
            LoadConfigSettings_mJALROTEC()
        End If

        ' When the remembered interface type differs from the startup mode, all three mode fields
        ' are reset to the startup mode before the raw-data interface and analysis spreadsheet are
        ' rebuilt. That way the rebuild and any later CheckInterfaceType call see a consistent
        ' mode.
        If Not strLastIterfaceType = strStartupJALROTECMode Then '###  for reverse compatibility ###
            strJALROTECMode = strStartupJALROTECMode
            strLastIterfaceType = strJALROTECMode
            strInterfaceType = strJALROTECMode

            frmRawData.Show_Interface_For_JALROTEC_Type()
            ' Setting RowCount to 1 and then clearing from cell (0,0) across one row and every
            ' column leaves each sheet with a single empty row, not zero rows. The same pair is
            ' repeated for the TTL and line-by-line sheets.
            frmRawData.fpRawData.Sheets(0).RowCount = 1
            frmRawData.fpRawData.Sheets(0).ClearRange(0, 0, frmRawData.fpRawData.Sheets(0).RowCount, frmRawData.fpRawData.Sheets(0).ColumnCount, True)
            frmRawData.fpRawDataTTL.Sheets(0).RowCount = 1
            frmRawData.fpRawDataTTL.Sheets(0).ClearRange(0, 0, frmRawData.fpRawDataTTL.Sheets(0).RowCount, frmRawData.fpRawDataTTL.Sheets(0).ColumnCount, True)
            frmAnalysis.fpLineByLine.Sheets(0).RowCount = 1
            frmAnalysis.fpLineByLine.Sheets(0).ClearRange(0, 0, frmAnalysis.fpLineByLine.Sheets(0).RowCount, frmAnalysis.fpLineByLine.Sheets(0).ColumnCount, True)

            ' The analysis spreadsheet is rebuilt after its rows are cleared, so the layout for
            ' the new mode starts from an empty sheet.
            frmAnalysis.Prepare_Analysis_Spreadsheet()
        Else
            ' When the mode has not changed, only the grid contents are emptied and the existing
            ' layouts are kept.
            frmRawData.fpRawData.Sheets(0).RowCount = 1
            frmRawData.fpRawData.Sheets(0).ClearRange(0, 0, frmRawData.fpRawData.Sheets(0).RowCount, frmRawData.fpRawData.Sheets(0).ColumnCount, True)
            frmRawData.fpRawDataTTL.Sheets(0).RowCount = 1
            frmRawData.fpRawDataTTL.Sheets(0).ClearRange(0, 0, frmRawData.fpRawDataTTL.Sheets(0).RowCount, frmRawData.fpRawDataTTL.Sheets(0).ColumnCount, True)
            frmAnalysis.fpLineByLine.Sheets(0).RowCount = 1
            frmAnalysis.fpLineByLine.Sheets(0).ClearRange(0, 0, frmAnalysis.fpLineByLine.Sheets(0).RowCount, frmAnalysis.fpLineByLine.Sheets(0).ColumnCount, True)
        End If

        ' The graph's data is dropped and its X range and Y axis are reset so a new capture is not
        ' drawn against the previous file's scale.
        frmScopeNEW.ScatterGraph.ClearData()
        frmScopeNEW.Reset_X_Range()
        frmScopeNEW.Format_Y_axis()

        txtSourceRawData.Text = ""
        frmRawData.txtRawData.Text = ""
        frmRawData.txtRawDataTTL.Text = ""

        ' Blanking both filename fields means the export dialogs fall back to My Documents, and
        ' Save no longer targets the old file until a new one is set.
        strShortRTLFilename = ""
        strRTLFilename = ""

        Clear_Variables()

        frmNotes.txtNotes.Text = ""
        frmScopeNEW.lstRTLStatistics.Items.Clear()

        ' The cursor menu check, cursor indexes 0, 1 and 2 and the measurement labels are all
        ' hidden together, so the graph is expected to hold at least three cursors.
        frmScopeNEW.CursorToolStripMenuItem.Checked = False
        frmScopeNEW.ScatterGraph.Cursors(0).Visible = False
        lblCursorA.Visible = False
        lblCursorB.Visible = False
        lblMeasure.Visible = False
        lblKey.Visible = False
        frmScopeNEW.ScatterGraph.Cursors(1).Visible = False
        frmScopeNEW.ScatterGraph.Cursors(2).Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the raw-data interface and analysis spreadsheet only when strJALROTECMode has
    ''' changed since the last rebuild. Recording the new mode afterwards makes repeated calls with
    ''' the same mode do nothing.
    ''' </summary>
    Public Sub CheckInterfaceType()
        If strLastIterfaceType = strJALROTECMode Then
        Else
            frmRawData.Show_Interface_For_JALROTEC_Type()
            frmAnalysis.Prepare_Analysis_Spreadsheet()
            strLastIterfaceType = strJALROTECMode
        End If
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        NewOrClose()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        NewOrClose()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        NewOrClose()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        SaveRTLFile()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveRTLFile()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Prints the raw-data text box contents, not the spreadsheet, in an 8-point Tahoma font.
        Dim text_printer As New TextPrint(frmRawData.txtRawData.Text)
        text_printer.Font = New Font("Tahoma", 8)
        text_printer.Print()
    End Sub

    Private Sub CopyOscilloscpePlotToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyOscilloscpePlotToClipboardToolStripMenuItem.Click
        ' Invalidate followed by DoEvents lets the status text repaint before the clipboard copy
        ' runs on the UI thread. Without it the message would not appear until the copy had
        ' finished.
        lblStatusBarText.Text = "Copying to clipboard..."
        lblStatusBarText.Invalidate()
        Application.DoEvents()

        frmScopeNEW.ScatterGraph.ToClipboard()

        lblStatusBarText.Text = "Ready"
        lblStatusBarText.Invalidate()
        Application.DoEvents()
    End Sub

    Private Sub ExportOscilloscopePlotToImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportOscilloscopePlotToImageToolStripMenuItem.Click
        ExportScopeToPNG()
    End Sub

    ''' <summary>
    ''' Saves the scope graph as a PNG at the chosen path. If the dialog is cancelled, nothing is
    ''' written.
    ''' </summary>
    Public Sub ExportScopeToPNG()
        Dim dlgSave As New SaveFileDialog

        ' The start folder is the current RTL file's directory, found by cutting the short name
        ' off the full path. For example, "C:\Data\run1.rtl" (16 characters) minus "run1.rtl" (8)
        ' keeps the left 8, "C:\Data\". With no file loaded it uses My Documents.
        If Len(strRTLFilename) < 1 Then
            dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            dlgSave.InitialDirectory = Microsoft.VisualBasic.Left(strRTLFilename, Len(strRTLFilename) - Len(strShortRTLFilename))
        End If
        dlgSave.Filter = "Image Files (*.png)|*.png|All Files (*.*)|*.*"

        If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            frmScopeNEW.ScatterGraph.ToFile(dlgSave.FileName, NationalInstruments.UI.ImageType.Png)
        End If
    End Sub

    ''' <summary>
    ''' Writes the raw-data sheet to a tab-delimited text file: one heading line from the column
    ''' headers, then one line per sheet row. Cancelling the dialog writes nothing.
    ''' </summary>
    Public Sub ExportRawDataToTabFile()
        Dim dlgSave As New SaveFileDialog

        If Len(strRTLFilename) < 1 Then
            dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            dlgSave.InitialDirectory = Microsoft.VisualBasic.Left(strRTLFilename, Len(strRTLFilename) - Len(strShortRTLFilename))
        End If
        dlgSave.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim intColumn, intRow As Integer
            Dim strLineText, strRawLine As String
            Dim strValue As String

            lblStatusBarText.Text = "Exporting..."
            lblStatusBarText.Invalidate()
            Application.DoEvents()

            ' FileMode.Create replaces any existing file of that name, so an earlier export at the
            ' same path is overwritten, not appended to.
            Dim fs As New IO.FileStream(dlgSave.FileName, IO.FileMode.Create, IO.FileAccess.Write)
            Dim sw As New IO.StreamWriter(fs)

            'write first row - Headings
            strRawLine = ""
            ' Exactly 24 columns (0 to 23) are exported, with a tab after every column except the
            ' last. That gives 23 tabs per line, whatever the sheet's actual column count.
            For intColumn = 0 To 23
                strValue = frmRawData.fpRawData.Sheets(0).ColumnHeader.Cells(0, intColumn).Text
                strRawLine += strValue
                If intColumn < 23 Then
                    strRawLine += vbTab
                Else
                End If
            Next
            ' Header captions may contain line breaks. Replacing each CRLF with a space keeps the
            ' whole heading row on one line of the file.
            strRawLine = Replace(strRawLine, vbCrLf, " ", 1, -1, CompareMethod.Binary)
            sw.WriteLine(strRawLine)

            ' Rows run from 0 to RowCount - 1, so the single empty row left by NewOrClose exports
            ' as one line of tabs. With zero rows, only the heading is written.
            For intRow = 0 To frmRawData.fpRawData.Sheets(0).RowCount - 1
                'output each data line

                strLineText = ""
                For intColumn = 0 To 23
                    ' Each cell value is converted to String and trimmed of surrounding spaces.
                    ' Unlike the headers, data cells get no CRLF replacement.
                    strValue = frmRawData.fpRawData.Sheets(0).Cells(intRow, intColumn).Value
                    strLineText += Trim(strValue)
                    If intColumn < 23 Then
                        strLineText += vbTab
                    Else
                    End If
                Next
                sw.WriteLine(strLineText)
            Next

            ' Closing the writer first flushes its buffered text into the stream. The stream is
            ' closed afterwards.
            sw.Close()
            fs.Close()

            lblStatusBarText.Text = "Ready"
            lblStatusBarText.Invalidate()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Same export as the raw-data one, but it reads the TTL sheet, whose export covers 20 columns
    ''' (0 to 19).
    ''' </summary>
    Public Sub ExportRawTTLDataToTabFile()
        Dim dlgSave As New SaveFileDialog

        If Len(strRTLFilename) < 1 Then
            dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            dlgSave.InitialDirectory = Microsoft.VisualBasic.Left(strRTLFilename, Len(strRTLFilename) - Len(strShortRTLFilename))
        End If
        dlgSave.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim intColumn, intRow As Integer
            Dim strLineText, strRawLine As String
            Dim strValue As String

            lblStatusBarText.Text = "Exporting..."
            lblStatusBarText.Invalidate()
            Application.DoEvents()

            Dim fs As New IO.FileStream(dlgSave.FileName, IO.FileMode.Create, IO.FileAccess.Write)
            Dim sw As New IO.StreamWriter(fs)

            'write first row - Headings
            strRawLine = ""
            ' Twenty heading cells give 19 tabs per line. The same bound is used for the data rows
            ' below, so every line has the same field count.
            For intColumn = 0 To 19
                strValue = frmRawData.fpRawDataTTL.Sheets(0).ColumnHeader.Cells(0, intColumn).Text
                strRawLine += strValue
                If intColumn < 19 Then
                    strRawLine += vbTab
                Else
                End If
            Next
            strRawLine = Replace(strRawLine, vbCrLf, " ", 1, -1, CompareMethod.Binary)
            sw.WriteLine(strRawLine)

            For intRow = 0 To frmRawData.fpRawDataTTL.Sheets(0).RowCount - 1
                'output each data line

                strLineText = ""
                For intColumn = 0 To 19
                    strValue = frmRawData.fpRawDataTTL.Sheets(0).Cells(intRow, intColumn).Value
                    strLineText += Trim(strValue)
                    If intColumn < 19 Then
                        strLineText += vbTab
                    Else
                    End If
                Next
                sw.WriteLine(strLineText)
            Next

            sw.Close()
            fs.Close()

            lblStatusBarText.Text = "Ready"
            lblStatusBarText.Invalidate()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Same export pattern applied to the line-by-line analysis sheet, which is written 108 columns
    ''' wide (0 to 107).
    ''' </summary>
    Public Sub ExportAnalysisToTabFile()
        Dim dlgSave As New SaveFileDialog

        If Len(strRTLFilename) < 1 Then
            dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            dlgSave.InitialDirectory = Microsoft.VisualBasic.Left(strRTLFilename, Len(strRTLFilename) - Len(strShortRTLFilename))
        End If
        dlgSave.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim intColumn, intRow As Integer
            Dim strLineText, strRawLine As String
            Dim strValue As String

            lblStatusBarText.Text = "Exporting..."
            lblStatusBarText.Invalidate()
            Application.DoEvents()

            Dim fs As New IO.FileStream(dlgSave.FileName, IO.FileMode.Create, IO.FileAccess.Write)
            Dim sw As New IO.StreamWriter(fs)

            'write first row - Headings
            strRawLine = ""
            ' The upper bound 107 must match the one in the row loop below. Otherwise headings and
            ' data would not line up column for column.
            For intColumn = 0 To 107
                strValue = frmAnalysis.fpLineByLine.Sheets(0).ColumnHeader.Cells(0, intColumn).Text
                strRawLine += strValue
                If intColumn < 107 Then
                    strRawLine += vbTab
                Else
                End If
            Next
            strRawLine = Replace(strRawLine, vbCrLf, " ", 1, -1, CompareMethod.Binary)
            sw.WriteLine(strRawLine)

            ' Every analysis row is written in sheet order. The status bar reads "Exporting..."
            ' until the last line is written and both file handles are closed.
            For intRow = 0 To frmAnalysis.fpLineByLine.Sheets(0).RowCount - 1
                'output each data line

                strLineText = ""
                For intColumn = 0 To 107
                    strValue = frmAnalysis.fpLineByLine.Sheets(0).Cells(intRow, intColumn).Value
                    strLineText += Trim(strValue)
                    If intColumn < 107 Then
                        strLineText += vbTab
                    Else
                    End If
                Next
                sw.WriteLine(strLineText)
            Next

            sw.Close()
            fs.Close()

            lblStatusBarText.Text = "Ready"
            lblStatusBarText.Invalidate()
            Application.DoEvents()
        End If
    End Sub

    Private Sub ExportRawDataToTABFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportRawDataToTABFileToolStripMenuItem.Click
        ExportRawDataToTabFile()
    End Sub

    Private Sub ExportLineByLineAnalysisToTABFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportLineByLineAnalysisToTABFileToolStripMenuItem.Click
        ExportAnalysisToTabFile()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        frmOptions.ShowDialog()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' This toolbar button opens frmAutoAdjustOptos as a modal dialog.
        frmAutoAdjustOptos.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub tmrSTM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSTM.Tick
        ' The timer is stopped before the modal dialog opens so this tick runs only once.
        ' Otherwise the dialog's message loop could let it fire again while the first dialog is
        ' still open.
        tmrSTM.Enabled = False

        frmSensorSensitivityManager.ShowDialog()
        frmSensorSensitivityManager.Focus()
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        ' Opens a fixed web address with the system's default handler for that address.
        System.Diagnostics.Process.Start("http://www.vendor-site.example")
    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        ' The guide is looked up in a Documentation folder under the executable's startup
        ' directory and opened by the default PDF handler.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Documentation\userguide.pdf")
    End Sub

    Private Sub InputLineCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputLineCheckToolStripMenuItem.Click
        frmInputLineCheck.ShowDialog()
    End Sub

    Private Sub tbbOutputLineCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbbOutputLineCheck.Click
        frmOutputLineCheck.ShowDialog()
    End Sub

    Private Sub SensorCheckUtilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorCheckUtilityToolStripMenuItem.Click
        frmSensorCheck.Show()
    End Sub

    Private Sub SensorThresholdManagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorThresholdManagerToolStripMenuItem.Click
        frmSensorSensitivityManager.ShowDialog()
        frmSensorSensitivityManager.Focus()
    End Sub

    ''' <summary>
    ''' Runs only while booCOMPortOrJALROTECConnected is True. The interface stays disabled and the
    ''' wait cursor stays set when this handler returns; the handler does not restore them.
    ''' SerialPort.Open throws if the port is already open.
    ''' </summary>
    Private Sub FormatJALROTECMemoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormatBBTKMemoryToolStripMenuItem.Click
        If booCOMPortOrJALROTECConnected = True Then
            ' The status text is set before the interface is disabled, so it names the running
            ' operation while controls are locked.
            lblStatusBarText.Text = "Formatting JALROTEC Internal Memory"

            Disable_Main_Interface()
            Me.Cursor = Cursors.WaitCursor
            ' The receive buffer and received-text box are emptied before the command is sent, so
            ' whatever arrives next starts from an empty buffer.
            strBuffer = ""
            rtbReceived.Text = ""
            comPort.PortName = strCOMPort
            comPort.Open()
            ' The command is terminated with a line feed. The handler then returns at once and
            ' leaves further progress to tmrFormatCheck.
            comPort.Write("SPIF" & vbLf)
            tmrFormatCheck.Enabled = True

        End If
    End Sub

    Private Sub ResetARMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetARMToolStripMenuItem.Click
        ' The connection flag is checked here as well as inside Reset_JALROTEC. When not
        ' connected, this menu item does nothing, not even showing the dialog.
        If booCOMPortOrJALROTECConnected = True Then
            Reset_JALROTEC()
        End If
    End Sub

    ''' <summary>
    ''' The port is opened and "X" written only when booCOMPortOrJALROTECConnected is True.
    ''' frmSensorSensitivityManager is shown in either case.
    ''' </summary>
    Private Sub Reset_JALROTEC()
        If booCOMPortOrJALROTECConnected = True Then
            comPort.PortName = strCOMPort
            comPort.Open()

            ' A single "X" is written without a terminator, then Wait(1000) is called before the
            ' sensor dialog opens.
            comPort.Write("X")
            Wait(1000)
        End If

        ' This dialog opens even when no device is connected. Called from the toolbar Reset
        ' button, which skips the connection check, it still opens the dialog.
        frmSensorSensitivityManager.ShowDialog()
    End Sub

    Private Sub DEBUGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DEBUGToolStripMenuItem.Click
        frmDebug.ShowDialog()
    End Sub

    Private Sub DigitalStimulusCaptureDSCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DigitalStimulusCaptureDSCToolStripMenuItem.Click
        ' Each module launcher calls DisableModuleButtons with its module's code before opening
        ' that module's form.
        DisableModuleButtons("DSC")

        frmDSC.ShowDialog()
    End Sub

    Private Sub EventGenerationEGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventGenerationEGToolStripMenuItem.Click
        DisableModuleButtons("EG")

        frmEG.ShowDialog()
    End Sub

    Private Sub DigitalStimulusCaptureAndResponseDSCARToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DigitalStimulusCaptureAndResponseDSCARToolStripMenuItem.Click
        DisableModuleButtons("DSCAR")

        ' From the menu, DSCAR opens modeless with Show, so this handler returns at once. The
        ' toolbar DSCAR button below opens the same form with ShowDialog and waits for it to
        ' close.
        frmDSCAR.Show()

    End Sub

    Private Sub EventGenerationPulseTrainEGPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventGenerationPulseTrainEGPTToolStripMenuItem.Click
        DisableModuleButtons("EGPT")

        frmEGPluseTrain.ShowDialog()

    End Sub

    Private Sub DigitalStimulusResponseEchoDSREToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DigitalStimulusResponseEchoDSREToolStripMenuItem.Click
        DisableModuleButtons("DSRE")

        frmDSResponseEcho.ShowDialog()

    End Sub

    ''' <summary>
    ''' This is the same reset as the New and Close menu items, routed through NewOrClose.
    ''' </summary>
    Private Sub CloseToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NewOrClose()
    End Sub

    Private Sub SaveAsToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripButton.Click
        SaveAsRTLFile()
    End Sub

    Private Sub OptionsToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripButton.Click
        frmOptions.ShowDialog()
    End Sub

    Private Sub DSCToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSCToolStripButton.Click
        DisableModuleButtons("DSC")

        frmDSC.ShowDialog()
    End Sub

    Private Sub EGToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EGToolStripButton.Click
        DisableModuleButtons("EG")

        frmEG.ShowDialog()
    End Sub

    ''' <summary>
    ''' This button opens frmDSCAR modally, unlike the DSCAR menu item, which uses Show.
    ''' </summary>
    Private Sub DSCARToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSCARToolStripButton.Click
        DisableModuleButtons("DSCAR")

        frmDSCAR.ShowDialog()
    End Sub

    Private Sub EGPTToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EGPTToolStripButton.Click
        DisableModuleButtons("EGPT")

        frmEGPluseTrain.ShowDialog()
    End Sub

    Private Sub DSREToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSREToolStripButton.Click
        DisableModuleButtons("DSRE")

        frmDSResponseEcho.ShowDialog()
    End Sub

    Private Sub SCUToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SCUToolStripButton.Click
        ' The sensor check form is modeless. Focus brings it to the front if it was already open
        ' behind the main window.
        frmSensorCheck.Show()
        frmSensorCheck.Focus()
    End Sub

    Private Sub STMToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STMToolStripButton.Click
        frmSensorSensitivityManager.ShowDialog()
        frmSensorSensitivityManager.Focus()
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        Reset_JALROTEC()
    End Sub

    Private Sub DebugToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebugToolStripButton.Click
        frmDebug.ShowDialog()
    End Sub

    Private Sub ProofToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProofToolStripButton.Click
        frmProof.ShowDialog()
    End Sub

    Private Sub SelfCertifyWithTheProofRepositoryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelfCertifyWithTheProofRepositoryToolStripMenuItem1.Click
        frmProof.ShowDialog()
    End Sub

    Private Sub ShowMeHowToUseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowMeHowToUseToolStripMenuItem.Click
        ' This handler and the Contents handler both only store the same file name in
        ' strVideoHelpURL and do nothing more.
        strVideoHelpURL = "analyse.mp4"
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        strVideoHelpURL = "analyse.mp4"
    End Sub

End Class
