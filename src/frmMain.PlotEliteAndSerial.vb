' Menu and toolbar handlers for the main form. They set line widths and colours on frmScopeNEW's
' plots and cursors, open the module windows, copy or export raw data, run a serial latency check
' and collect serial replies. For the latency check, CheckSerialSpeed writes commands to comPort
' and turns on tmrVCOMLatencyCheck. Replies come in through comPort_DataReceived and SetText,
' which append them to strBuffer on the UI thread. The timer polls strBuffer, shows the reply and
' closes the port. Module windows are opened after DisableModuleButtons is called with a module
' code, except for the calibration and mBBTK windows, which are shown first.
Imports FarPoint.Win.Spread
Imports System.IO.Ports
Imports System.IO 'library for writing to text file, reading writing to root etc...
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Has the same signature as SetText, so Me.Invoke can call SetText again on the UI thread with
    ''' the received text.
    ''' </summary>
    Delegate Sub SetTextCallback(ByVal [text] As String)

    ''' <summary>
    ''' Clears all three width items and then checks only the one that matches, so the menu acts
    ''' like a radio group. The width is applied to all twenty scatter plots either way, so a value
    ''' other than 1–3 leaves no item checked but is still applied.
    ''' </summary>
    Sub PlotLineWidth(ByVal intWidth As Integer) 'sets plot formatting and applies changes to plot
        PlotWidth1ToolStripMenuItem.Checked = False
        PlotWidth2ToolStripMenuItem.Checked = False
        PlotWidth3ToolStripMenuItem.Checked = False

        If intWidth = 1 Then PlotWidth1ToolStripMenuItem.Checked = True
        If intWidth = 2 Then PlotWidth2ToolStripMenuItem.Checked = True
        If intWidth = 3 Then PlotWidth3ToolStripMenuItem.Checked = True

        frmScopeNEW.ScatterPlot1.LineWidth = intWidth
        frmScopeNEW.ScatterPlot2.LineWidth = intWidth
        frmScopeNEW.ScatterPlot3.LineWidth = intWidth
        frmScopeNEW.ScatterPlot4.LineWidth = intWidth
        frmScopeNEW.ScatterPlot5.LineWidth = intWidth

        frmScopeNEW.ScatterPlot6.LineWidth = intWidth
        frmScopeNEW.ScatterPlot7.LineWidth = intWidth
        frmScopeNEW.ScatterPlot8.LineWidth = intWidth
        frmScopeNEW.ScatterPlot9.LineWidth = intWidth
        frmScopeNEW.ScatterPlot10.LineWidth = intWidth
        frmScopeNEW.ScatterPlot11.LineWidth = intWidth
        frmScopeNEW.ScatterPlot12.LineWidth = intWidth
        frmScopeNEW.ScatterPlot13.LineWidth = intWidth
        frmScopeNEW.ScatterPlot14.LineWidth = intWidth
        frmScopeNEW.ScatterPlot15.LineWidth = intWidth
        frmScopeNEW.ScatterPlot16.LineWidth = intWidth
        frmScopeNEW.ScatterPlot17.LineWidth = intWidth
        frmScopeNEW.ScatterPlot18.LineWidth = intWidth
        frmScopeNEW.ScatterPlot19.LineWidth = intWidth
        frmScopeNEW.ScatterPlot20.LineWidth = intWidth
    End Sub

    ''' <summary>
    ''' Each of the three width items passes its own fixed width to PlotLineWidth.
    ''' </summary>
    Private Sub PlotWidth1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotWidth1ToolStripMenuItem.Click
        PlotLineWidth(1)
    End Sub

    Private Sub PlotWidth2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotWidth2ToolStripMenuItem.Click
        PlotLineWidth(2)
    End Sub

    Private Sub PlotWidth3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotWidth3ToolStripMenuItem.Click
        PlotLineWidth(3)
    End Sub


    ''' <summary>
    ''' Works like PlotLineWidth: it keeps a single checked item and applies the width to the XY,
    ''' start and stop cursors on frmScopeNEW.
    ''' </summary>
    Sub PlotCursorWidth(ByVal intCursorWidth As Integer)
        CursorWidth1ToolStripMenuItem.Checked = False
        CursorWidth2ToolStripMenuItem.Checked = False
        CursorWidth3ToolStripMenuItem.Checked = False

        If intCursorWidth = 1 Then CursorWidth1ToolStripMenuItem.Checked = True
        If intCursorWidth = 2 Then CursorWidth2ToolStripMenuItem.Checked = True
        If intCursorWidth = 3 Then CursorWidth3ToolStripMenuItem.Checked = True

        frmScopeNEW.XYCursor.LineWidth = intCursorWidth
        frmScopeNEW.StartCursor.LineWidth = intCursorWidth
        frmScopeNEW.StopCursor.LineWidth = intCursorWidth
    End Sub

    ''' <summary>
    ''' Each cursor-width item passes its own fixed width to PlotCursorWidth.
    ''' </summary>
    Private Sub CursorWidth1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CursorWidth1ToolStripMenuItem.Click
        PlotCursorWidth(1)
    End Sub

    Private Sub CursorWidth2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CursorWidth2ToolStripMenuItem.Click
        PlotCursorWidth(2)
    End Sub

    Private Sub CursorWidth3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CursorWidth3ToolStripMenuItem.Click
        PlotCursorWidth(3)
    End Sub


    ''' <summary>
    ''' The black and white items act as a pair: one is checked and the other cleared. The cursors
    ''' are always given the opposite colour to the plot area, here white on black.
    ''' </summary>
    Private Sub PlotBlackDefaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotBlackDefaultToolStripMenuItem.Click
        PlotBlackDefaultToolStripMenuItem.Checked = True
        PlotWhiteToolStripMenuItem.Checked = False

        frmScopeNEW.ScatterGraph.PlotAreaColor = Color.Black
        frmScopeNEW.XYCursor.Color = Color.White
        frmScopeNEW.StartCursor.Color = Color.White
        frmScopeNEW.StopCursor.Color = Color.White
    End Sub

    ''' <summary>
    ''' Mirrors the black setting: a white plot area with black XY, start and stop cursors.
    ''' </summary>
    Private Sub PlotWhiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotWhiteToolStripMenuItem.Click
        PlotWhiteToolStripMenuItem.Checked = True
        PlotBlackDefaultToolStripMenuItem.Checked = False

        frmScopeNEW.ScatterGraph.PlotAreaColor = Color.White
        frmScopeNEW.XYCursor.Color = Color.Black
        frmScopeNEW.StartCursor.Color = Color.Black
        frmScopeNEW.StopCursor.Color = Color.Black
    End Sub

    Private Sub PSRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PSRToolStripMenuItem.Click
        ' Shell starts the process and returns without waiting for it to end.
        Shell("psr.exe", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so this handler returns only after the line-label window closes.
    ''' </summary>
    Private Sub LabelJALROTECInputOutputLinesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBBTKInputOutputLinesToolStripMenuItem.Click
        frmLineLabels.ShowDialog()


    End Sub

    Private Sub RoboticKeyActuatorCalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoboticKeyActuatorCalibrationToolStripMenuItem.Click
        ' Show is modeless and returns at once, so DisableModuleButtons runs while the calibration
        ' window is open. The ShowDialog handlers below must call it before showing, or it would
        ' run only after their dialog closed.
        frmRKACalibration.Show()
        DisableModuleButtons("RKA")

    End Sub

    Private Sub DigitalStimulusCaptureDSCToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DigitalStimulusCaptureDSCToolStripMenuItem1.Click
        DisableModuleButtons("DSC")
        frmDSCTTLe.ShowDialog()
    End Sub


    ''' <summary>
    ''' Turns a line's display label into a bracketed description placeholder and stores it in
    ''' strLineLabels at intLineNo. The two mode families use different spellings. For example, in
    ''' mode "BBTKv2PRO" the label "Opto 3" at index 5 sets strLineLabels(5) to
    ''' "[Opto3Description]". In mode "mBBTKv2" the label "Opto 2" gives "[Opto 2 Description]". A
    ''' label or mode that no case matches leaves the entry unchanged.
    ''' </summary>
    Private Sub LabelsToLineDescriptions(ByVal strLineLabel As String, ByVal intLineNo As Integer)
        If strJALROTECMode = "BBTKv2ELITE" Or strJALROTECMode = "BBTKv2PRO" Or strJALROTECMode = "BBTKv2ENTRY" Then


            Select Case strLineLabel
                Case "Keypad 4"
                    strLineLabels(intLineNo) = "[Keypad4Description]"
                Case "Keypad 3"
                    strLineLabels(intLineNo) = "[Keypad3Description]"
                Case "Keypad 2"
                    strLineLabels(intLineNo) = "[Keypad2Description]"
                Case "Keypad 1"
                    strLineLabels(intLineNo) = "[Keypad1Description]"
                Case "Opto 4"
                    strLineLabels(intLineNo) = "[Opto4Description]"
                Case "Opto 3"
                    strLineLabels(intLineNo) = "[Opto3Description]"
                Case "Opto 2"
                    strLineLabels(intLineNo) = "[Opto2Description]"
                Case "Opto 1"
                    strLineLabels(intLineNo) = "[Opto1Description]"
                Case "TTL in 2"
                    strLineLabels(intLineNo) = "[TTLIn2Description]"
                Case "TTL in 1"
                    strLineLabels(intLineNo) = "[TTLIn1Description]"
                Case "Mic 2/APT R"
                    strLineLabels(intLineNo) = "[AudIn2Description]"
                Case "Mic 1/APT L"
                    strLineLabels(intLineNo) = "[AudIn1Description]"
                Case "Act close 4"
                    strLineLabels(intLineNo) = "[ASC4Description]"
                Case "Act close 3"
                    strLineLabels(intLineNo) = "[ASC3Description]"
                Case "Act close 2"
                    strLineLabels(intLineNo) = "[ASC2Description]"
                Case "Act close 1"
                    strLineLabels(intLineNo) = "[ASC1Description]"
                Case "TTL out 2"
                    strLineLabels(intLineNo) = "[TTLOut2Description]"
                Case "TTL out 1"
                    strLineLabels(intLineNo) = "[TTLOut1Description]"
                Case "Sounder 2"
                    strLineLabels(intLineNo) = "[AudOut2Description]"
                Case "Sounder 1"
                    strLineLabels(intLineNo) = "[AudOut1Description]"

                ' The expansion TTLe inputs 1–8 and outputs 1–8 are mapped only in this mode
                ' family.
                Case "TTLe in 8"
                    strLineLabels(intLineNo) = "[TTLeIn8Description]"
                Case "TTLe in 7"
                    strLineLabels(intLineNo) = "[TTLeIn7Description]"
                Case "TTLe in 6"
                    strLineLabels(intLineNo) = "[TTLeIn6Description]"
                Case "TTLe in 5"
                    strLineLabels(intLineNo) = "[TTLeIn5Description]"
                Case "TTLe in 4"
                    strLineLabels(intLineNo) = "[TTLeIn4Description]"
                Case "TTLe in 3"
                    strLineLabels(intLineNo) = "[TTLeIn3Description]"
                Case "TTLe in 2"
                    strLineLabels(intLineNo) = "[TTLeIn2Description]"
                Case "TTLe in 1"
                    strLineLabels(intLineNo) = "[TTLeIn1Description]"

                Case "TTLe out 8"
                    strLineLabels(intLineNo) = "[TTLeOut8Description]"
                Case "TTLe out 7"
                    strLineLabels(intLineNo) = "[TTLeOut7Description]"
                Case "TTLe out 6"
                    strLineLabels(intLineNo) = "[TTLeOut6Description]"
                Case "TTLe out 5"
                    strLineLabels(intLineNo) = "[TTLeOut5Description]"
                Case "TTLe out 4"
                    strLineLabels(intLineNo) = "[TTLeOut4Description]"
                Case "TTLe out 3"
                    strLineLabels(intLineNo) = "[TTLeOut3Description]"
                Case "TTLe out 2"
                    strLineLabels(intLineNo) = "[TTLeOut2Description]"
                Case "TTLe out 1"
                    strLineLabels(intLineNo) = "[TTLeOut1Description]"


            End Select
        End If
        If strJALROTECMode = "mBBTKv2" Then

            ' mBBTKv2 maps Button 1–8, Opto 1–2, both audio inputs and TTL in 1–4. "N/A" maps to
            ' "[N/A]".
            Select Case strLineLabel

                Case "Button 8"
                    strLineLabels(intLineNo) = "[Button 8 Description]"
                Case "Button 7"
                    strLineLabels(intLineNo) = "[Button 7 Description]"
                Case "Button 6"
                    strLineLabels(intLineNo) = "[Button 6 Description]"
                Case "Button 5"
                    strLineLabels(intLineNo) = "[Button 5 Description]"
                Case "Button 4"
                    strLineLabels(intLineNo) = "[Button 4 Description]"
                Case "Button 3"
                    strLineLabels(intLineNo) = "[Button 3 Description]"
                Case "Button 2"
                    strLineLabels(intLineNo) = "[Button 2 Description]"
                Case "Button 1"
                    strLineLabels(intLineNo) = "[Button 1 Description]"
                Case "Opto 2"
                    strLineLabels(intLineNo) = "[Opto 2 Description]"
                Case "Opto 1"
                    strLineLabels(intLineNo) = "[Opto 1 Description]"
                Case "Mic 2/APT R"
                    strLineLabels(intLineNo) = "[Aud In 2 Description]"
                Case "Mic 1/APT L"
                    strLineLabels(intLineNo) = "[Aud In 1 Description]"
                Case "TTL in 4"
                    strLineLabels(intLineNo) = "[TTL In 4 Description]"
                Case "TTL in 3"
                    strLineLabels(intLineNo) = "[TTL In 3 Description]"
                Case "TTL in 2"
                    strLineLabels(intLineNo) = "[TTL In 2 Description]"
                Case "TTL in 1"
                    strLineLabels(intLineNo) = "[TTL In 1 Description]"
                Case "N/A"
                    strLineLabels(intLineNo) = "[N/A]"
                Case "N/A"
                    strLineLabels(intLineNo) = "[N/A]"
                Case "N/A"
                    strLineLabels(intLineNo) = "[N/A]"
                Case "N/A"
                    strLineLabels(intLineNo) = "[N/A]"


            End Select
        End If
    End Sub

    Private Sub CopyRawTTLeDataToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyRawTTLeDataToClipboardToolStripMenuItem.Click
        ' Copies the TTL raw-data text as plain text. An empty box leaves the clipboard as it was.
        If frmRawData.txtRawDataTTL.Text.Length > 0 Then
            Clipboard.SetText(frmRawData.txtRawDataTTL.Text, TextDataFormat.Text)
        End If
    End Sub

    Private Sub CopyRawTTLeSpreadsheetToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyRawTTLeSpreadsheetToClipboardToolStripMenuItem.Click


        ' Invalidate followed by DoEvents lets the status label repaint before the spreadsheet
        ' copy ties up the UI thread.
        lblStatusBarText.Text = "Copying to clipboard..."
        lblStatusBarText.Invalidate()
        Application.DoEvents()


        ' Selects a range given as row -1, column 0 and the sheet's current row and column counts.
        ' It copies that range with all clipboard options, then clears the selection so the sheet
        ' is not left highlighted.
        frmRawData.fpRawDataTTL.Sheets(0).AddSelection(-1, 0, frmRawData.fpRawDataTTL.Sheets(0).RowCount, frmRawData.fpRawDataTTL.Sheets(0).ColumnCount)
        frmRawData.fpRawDataTTL.Sheets(0).ClipboardCopy(ClipboardCopyOptions.All)
        frmRawData.fpRawDataTTL.Sheets(0).ClearSelection()

        ' Sets the status back to "Ready" and repaints it the same way, so the status shows that
        ' the copy has finished.
        lblStatusBarText.Text = "Ready"
        lblStatusBarText.Invalidate()
        Application.DoEvents()

    End Sub

    Private Sub ExportRawTTLeDataToTABFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportRawTTLeDataToTABFileToolStripMenuItem.Click
        ExportRawTTLDataToTabFile()

    End Sub

    Private Sub CopyCombinedRawDataToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyCombinedRawDataToClipboardToolStripMenuItem.Click
        lblStatusBarText.Text = "Copying raw data"
        lblStatusBarText.Invalidate()

        ' If the TTL raw-data box has text, the copy comes from txtSourceRawData. Otherwise the
        ' plain raw-data box is copied. Clipboard.SetText throws on an empty string, so empty text
        ' copies nothing.
        If frmRawData.txtRawDataTTL.TextLength > 0 Then
            Dim strCopyText As String = txtSourceRawData.Text
            ' DoEvents lets the status label and other pending UI messages be handled before the
            ' clipboard call.
            Application.DoEvents()
            If strCopyText.Length > 0 Then Clipboard.SetText(strCopyText, TextDataFormat.Text)
            Application.DoEvents()

            lblStatusBarText.Text = "Ready"
            lblStatusBarText.Invalidate()
            ' Both branches end the same way: the status goes back to "Ready" and the cursor to
            ' the default.
            Me.Cursor = Cursors.Default

        Else
            Dim strCopyText As String = frmRawData.txtRawData.Text
            Application.DoEvents()
            If strCopyText.Length > 0 Then Clipboard.SetText(strCopyText, TextDataFormat.Text)
            Application.DoEvents()
            lblStatusBarText.Text = "Ready"
            lblStatusBarText.Invalidate()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub EventGenerationPulseTrainEGPTToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventGenerationPulseTrainEGPTToolStripMenuItem1.Click
        ' The module buttons are disabled before ShowDialog, because ShowDialog blocks until the
        ' dialog closes.
        DisableModuleButtons("EGPT")
        frmEGPluseTrainTTLe.ShowDialog()
    End Sub

    Private Sub EliteDigitalStimulusCaptureAndResponseDSCARToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliteDigitalStimulusCaptureAndResponseDSCARToolStripMenuItem.Click
        DisableModuleButtons("DSCAR")
        frmDSCARTTLe.ShowDialog()
    End Sub

    Private Sub cmdDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDebug.Click
        ' Opens the graph window modelessly. Nothing else is disabled or changed.
        frmGraph.Show()
    End Sub

    Private Sub MBBTKToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MBBTKToolStripMenuItem1.Click
        ' The mBBTK window is opened from the menu and from the TEM toolbar button, and both pass
        ' the code "DSC" to DisableModuleButtons.
        frmMBBTK.Show()
        DisableModuleButtons("DSC")


    End Sub

    Private Sub TEMToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEMToolStripButton.Click
        DisableModuleButtons("DSC")
        frmMBBTK.Show()
    End Sub

    Private Sub EliteEventGenerationEGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliteEventGenerationEGToolStripMenuItem.Click
        DisableModuleButtons("EG")
        frmEGTTLe.ShowDialog()
    End Sub

    Private Sub DigitalStimulusResponseEchoDSREToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DigitalStimulusResponseEchoDSREToolStripMenuItem1.Click
        DisableModuleButtons("DSRE")
        frmDSResponseEchoTTLe.ShowDialog()
    End Sub

    Private Sub EMToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EMToolStripButton.Click
        ' The event-mark window uses the code "DSC" from both the toolbar button and the menu
        ' item, and it is opened modally after the buttons are disabled.
        DisableModuleButtons("DSC")

        frmEventMark.ShowDialog()

    End Sub

    Private Sub EventMarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventMarkToolStripMenuItem.Click
        DisableModuleButtons("DSC")
        frmEventMark.ShowDialog()

    End Sub

    Private Sub EliteInputLineCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliteInputLineCheckToolStripMenuItem.Click
        ' The input and output line-check dialogs open modally and do not call
        ' DisableModuleButtons.
        frmInputLineCheckTTLe.ShowDialog()

    End Sub

    Private Sub EliteOutputLineCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliteOutputLineCheckToolStripMenuItem.Click
        frmOutputLineCheckTTLe.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sizes the progress bar to fill the status strip width left over after the fixed label and
    ''' the status text. The margin is 30 when the window is maximized and 40 in any other state.
    ''' For example, a form width of 1280 with a 200 label and 300 status text gives 1280 − 200 −
    ''' 300 − 30 = 750 when maximized, or 740 when not.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If Me.WindowState = FormWindowState.Maximized Then

            ' These widths are kept in form-level fields, so other code can read the last computed
            ' sizes.
            intScreenWidth = Me.Width
            intLabelWidth = ToolStripStatusLabel.Width
            intStatusTextWidth = lblStatusBarText.Width
            intProgressBarWidth = intScreenWidth - intLabelWidth - intStatusTextWidth - 30
            prgProgressBar.Width = intProgressBarWidth

        Else

            intScreenWidth = Me.Width
            intLabelWidth = ToolStripStatusLabel.Width
            intStatusTextWidth = lblStatusBarText.Width
            intProgressBarWidth = intScreenWidth - intLabelWidth - intStatusTextWidth - 40
            prgProgressBar.Width = intProgressBarWidth

        End If
    End Sub

    Private Sub ExportAllRawDataToTXTFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAllRawDataToTXTFileToolStripMenuItem.Click
        ' All raw-data export is handed to frmRawData, which reads its own sheets.
        frmRawData.Export_Raw_Data_From_Sheets()


    End Sub

    Private Sub AutomaticallySetOptoThresholdsASOTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomaticallySetOptoThresholdsASOTToolStripMenuItem.Click
        ' Shows the opto threshold dialog modally.
        frmAutoAdjustOptos.ShowDialog()

    End Sub

    Private Sub CheckSerialSpeedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckSerialSpeedToolStripMenuItem.Click


        ' The port is opened only when a port or device is flagged as connected. The name is taken
        ' from strCOMPort on every check, so a changed port setting applies to the next check.
        ' A check that got no reply, or whose write threw, left the port open, so it is closed first.
        If booCOMPortOrJALROTECConnected = True Then


            comPort.Close()
            comPort.PortName = strCOMPort
            comPort.Open()
            ' Sends "LPTS" ended by a line feed and waits 500 ms. It then turns on the polling
            ' timer before writing the ">>" and "<<" markers, so polling is already running when
            ' the replies arrive.
            comPort.Write("LPTS" & vbLf)
            Wait(500) 'wait for it and then...
            tmrVCOMLatencyCheck.Enabled = True
            comPort.Write(">>")
            comPort.Write("<<")

        End If




    End Sub

    ''' <summary>
    ''' Polls the collected serial text. Nothing happens until strBuffer holds at least two
    ''' characters, and with no reply the timer keeps ticking.
    ''' </summary>
    Private Sub tmrVCOMLatencyCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrVCOMLatencyCheck.Tick


        If strBuffer.Length > 1 Then

            ' The timer is turned off before MsgBox because the modal box still pumps messages.
            ' Later ticks would otherwise show the reply again while the box is open.
            tmrVCOMLatencyCheck.Enabled = False


            MsgBox(strBuffer, MsgBoxStyle.Information, "VCOM Latency Speed")
            Wait(500)
            ' After the reply has been shown and a 500 ms pause, "X" is sent, then another 500 ms
            ' pause before the port is closed.
            comPort.Write("X")
            Wait(500)
            ' The port is closed here once a reply has been shown, or by the next check.
            comPort.Close()
        End If

    End Sub

    Private Sub TestVisualStimulusRTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestVisualStimulusRTToolStripMenuItem.Click
        ' Opens the visual stimulus reaction-time test window modelessly.
        frmTestKeyRT.Show()


    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OpenRTLFile()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveAsRTLFile()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Toolbar visibility follows the menu item's Checked value at the moment it is clicked,
        ' and the status bar handler below works the same way.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        ' These four handlers arrange the MDI child windows with the matching MdiLayout value.
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' MdiChildren returns an array, so closing children inside the loop does not change the
        ' collection being walked.
        For Each frmChild As Form In MdiChildren
            frmChild.Close()
        Next
    End Sub

    ''' <summary>
    ''' The device's replies arrive on a thread of the port; SetText hands them to the UI thread, where strBuffer
    ''' and rtbReceived collect them for the timers that wait for a reply.
    ''' </summary>
    Private Sub comPort_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles comPort.DataReceived
        ' ReadExisting returns whatever is in the receive buffer right now. A reply can arrive
        ' split across several events, so the pieces are appended rather than replaced.
        SetText(comPort.ReadExisting())
    End Sub

    ''' <summary>
    ''' On the port's thread InvokeRequired is true, so Me.Invoke calls SetText again on the UI
    ''' thread and waits for it. That second call takes the Else branch. All appends to strBuffer
    ''' and rtbReceived therefore happen on the UI thread, where the timers read strBuffer.
    ''' </summary>
    Private Sub SetText(ByVal [text] As String)
        If rtbReceived.InvokeRequired Then
            Me.Invoke(New SetTextCallback(AddressOf SetText), [text])
        Else
            strBuffer &= [text]
            rtbReceived.AppendText([text])
        End If
    End Sub

End Class
