Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Disables every module button and menu entry, then re-enables only the pair for the given
    ''' code and records it in ActiveModuleToolStripMenuItem. For "RKA" or an unknown code
    ''' everything stays disabled, and the active-module item keeps its previous text, image and
    ''' Tag.
    ''' </summary>
    Private Sub DisableModuleButtons(ByVal strWhichModuleActive As String)

        'Disable all buttons
        Me.DSCToolStripButton.Enabled = False
        Me.EGToolStripButton.Enabled = False
        Me.DSCARToolStripButton.Enabled = False
        Me.EGPTToolStripButton.Enabled = False
        Me.DSREToolStripButton.Enabled = False
        Me.STMToolStripButton.Enabled = False
        Me.DigitalStimulusCaptureDSCToolStripMenuItem.Enabled = False
        Me.EventGenerationEGToolStripMenuItem.Enabled = False
        Me.DigitalStimulusCaptureAndResponseDSCARToolStripMenuItem.Enabled = False
        Me.EventGenerationPulseTrainEGPTToolStripMenuItem.Enabled = False
        Me.DigitalStimulusResponseEchoDSREToolStripMenuItem.Enabled = False
        Me.InputLineCheckToolStripMenuItem.Enabled = False
        Me.tbbOutputLineCheck.Enabled = False
        Me.SensorThresholdManagerToolStripMenuItem.Enabled = False

        'Show seperator between module buttons and active module info
        Me.ActiveModuleSeperator.Visible = True


        Select Case strWhichModuleActive

            Case "RKA"

                frmRKACalibration.Focus()

            Case "DSC"

                Me.DSCToolStripButton.Enabled = True 'Enable
                Me.DigitalStimulusCaptureDSCToolStripMenuItem.Enabled = True 'Enable

                Me.ActiveModuleToolStripMenuItem.Text = "Digital Stimulus Capture (DSC)"
                Me.ActiveModuleToolStripMenuItem.Image = Me.DSCToolStripButton.Image
                Me.ActiveModuleToolStripMenuItem.Visible = True
                ' The Tag is the code that ActiveModuleToolStripMenuItem_Click passes back here.
                Me.ActiveModuleToolStripMenuItem.Tag = "DSC"

                frmDSC.Focus()

            Case "EG"

                Me.EGToolStripButton.Enabled = True 'Enable
                Me.EventGenerationEGToolStripMenuItem.Enabled = True 'Enable

                Me.ActiveModuleToolStripMenuItem.Text = "Event Generation (EG)"
                Me.ActiveModuleToolStripMenuItem.Image = Me.EGToolStripButton.Image
                Me.ActiveModuleToolStripMenuItem.Visible = True
                Me.ActiveModuleToolStripMenuItem.Tag = "EG"


                frmEG.Focus()


            Case "DSCAR"

                Me.DSCARToolStripButton.Enabled = True 'Enable
                Me.DigitalStimulusCaptureAndResponseDSCARToolStripMenuItem.Enabled = True 'Enable

                Me.ActiveModuleToolStripMenuItem.Text = "Digital Stimulus Capture And Response (DSCAR)"
                Me.ActiveModuleToolStripMenuItem.Image = Me.DSCARToolStripButton.Image
                Me.ActiveModuleToolStripMenuItem.Visible = True
                Me.ActiveModuleToolStripMenuItem.Tag = "DSCAR"

                frmDSCAR.Focus()

            Case "EGPT"

                Me.EGPTToolStripButton.Enabled = True 'Enable
                Me.EventGenerationPulseTrainEGPTToolStripMenuItem.Enabled = True 'Enable

                Me.ActiveModuleToolStripMenuItem.Text = "Event Generation Pulse Train (EGPT)"
                Me.ActiveModuleToolStripMenuItem.Image = Me.EGPTToolStripButton.Image
                Me.ActiveModuleToolStripMenuItem.Visible = True
                Me.ActiveModuleToolStripMenuItem.Tag = "EGPT"

                frmEGPluseTrain.Focus()

            Case "DSRE"

                Me.DSREToolStripButton.Enabled = True 'Enable
                Me.DigitalStimulusResponseEchoDSREToolStripMenuItem.Enabled = True 'Enable

                Me.ActiveModuleToolStripMenuItem.Text = "Digital Stimulus Response Echo (DSRE)"
                Me.ActiveModuleToolStripMenuItem.Image = Me.DSREToolStripButton.Image
                Me.ActiveModuleToolStripMenuItem.Visible = True
                Me.ActiveModuleToolStripMenuItem.Tag = "DSRE"

                frmDSResponseEcho.Focus()

        End Select

    End Sub
    Private Sub ActiveModuleToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles ActiveModuleToolStripMenuItem.Click


        ' An unset Tag matches no case, so a click then only disables the buttons and focuses no
        ' form.
        DisableModuleButtons(CStr(ActiveModuleToolStripMenuItem.Tag))

    End Sub

    ''' <summary>
    ''' Builds the eight-character SMOO data line from the menu checks and sends it when a box is
    ''' connected. Order is mic1, mic2, opto4, opto3, opto2, opto1, then "11"; each checked item
    ''' gives "1", each unchecked one "0". Example: mic1 on, mic2 off and all optos on gives
    ''' "10111111".
    ''' </summary>
    Public Sub CheckSmoothing()


        'Initialize strSmoothingCorrectionPortValue
        strSmoothingCorrectionPortValue = ""

        ' Each input adds exactly one character, so its position in the line identifies it;
        ' reordering these checks changes what is sent.
        If Mic1ToolStripMenuItem.Checked = True Then
            'mic1

            strSmoothingCorrectionPortValue += "1"

        End If

        If Mic1ToolStripMenuItem.Checked = False Then
            'mic1

            strSmoothingCorrectionPortValue += "0"

        End If


        If Mic2ToolStripMenuItem.Checked = True Then
            'mic2

            strSmoothingCorrectionPortValue += "1"

        End If

        If Mic2ToolStripMenuItem.Checked = False Then
            'mic2

            strSmoothingCorrectionPortValue += "0"

        End If


        If BlockOpto4ToolStripMenuItem.Checked = True Then
            'Opto4

            strSmoothingCorrectionPortValue += "1"

        End If

        If BlockOpto4ToolStripMenuItem.Checked = False Then
            'Opto4

            strSmoothingCorrectionPortValue += "0"

        End If

        If BlockOpto3ToolStripMenuItem.Checked = True Then
            'Opto3

            strSmoothingCorrectionPortValue += "1"

        End If

        If BlockOpto3ToolStripMenuItem.Checked = False Then
            'Opto3

            strSmoothingCorrectionPortValue += "0"

        End If

        If BlockOpto2ToolStripMenuItem.Checked = True Then
            'Opto2

            strSmoothingCorrectionPortValue += "1"

        End If

        If BlockOpto2ToolStripMenuItem.Checked = False Then
            'Opto2

            strSmoothingCorrectionPortValue += "0"

        End If

        If BlockOpto1ToolStripMenuItem.Checked = True Then
            'Opto1

            strSmoothingCorrectionPortValue += "1"

        End If

        If BlockOpto1ToolStripMenuItem.Checked = False Then
            'Opto1

            strSmoothingCorrectionPortValue += "0"

        End If

        'Reset Parity Error
        strSmoothingCorrectionPortValue += "11" 'Parity Error

        ' Cleared before the command so that later reads of strBuffer hold only the reply to it.
        strBuffer = ""
        rtbReceived.Text = ""


        'Configure BBTK
        If booCOMPortOrJALROTECConnected = True Then

            'Set Port:
            'SMOO
            'dataline

            'Set COM port to the write value
            comPort.PortName = strCOMPort

            comPort.Open()
            comPort.Write("SMOO" & vbLf)
            comPort.Write(strSmoothingCorrectionPortValue & vbLf)
            comPort.Close()

        End If

        'End waiting
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub BlockOpto1ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles BlockOpto1ToolStripMenuItem.Click


        ' Checked is taken as the state the user just chose. The all-optos item is checked only
        ' when all four are, and cleared when any one is cleared. Setting Checked from code does
        ' not raise Click, so this does not re-enter the other handlers.
        If BlockOpto1ToolStripMenuItem.Checked = True Then 'Smoothing correction on

            booOpto1CorrectionOn = True

            If BlockOpto1ToolStripMenuItem.Checked = True And _
                BlockOpto2ToolStripMenuItem.Checked = True And _
                BlockOpto3ToolStripMenuItem.Checked = True And _
                BlockOpto4ToolStripMenuItem.Checked = True Then 'This is the last check

                RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = True

            End If


        Else 'Do not apply correctoin


            booOpto1CorrectionOn = False
            RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = False

        End If

        ' Each change sends a fresh SMOO line built from all six items, not only this one.
        CheckSmoothing()


    End Sub

    Private Sub BlockOpto2ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles BlockOpto2ToolStripMenuItem.Click


        If BlockOpto2ToolStripMenuItem.Checked = True Then 'Smoothing correction on

            booOpto2CorrectionOn = True

            If BlockOpto1ToolStripMenuItem.Checked = True And _
                BlockOpto2ToolStripMenuItem.Checked = True And _
                BlockOpto3ToolStripMenuItem.Checked = True And _
                BlockOpto4ToolStripMenuItem.Checked = True Then 'This is the last check

                RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = True

            End If

        Else 'Do not apply correctoin


            booOpto2CorrectionOn = False
            RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = False

        End If

        CheckSmoothing()


    End Sub

    Private Sub BlockOpto3ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles BlockOpto3ToolStripMenuItem.Click

        If BlockOpto3ToolStripMenuItem.Checked = True Then 'Smoothing correction on

            booOpto3CorrectionOn = True

            If BlockOpto1ToolStripMenuItem.Checked = True And _
                BlockOpto2ToolStripMenuItem.Checked = True And _
                BlockOpto3ToolStripMenuItem.Checked = True And _
                BlockOpto4ToolStripMenuItem.Checked = True Then 'This is the last check

                RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = True

            End If

        Else 'Do not apply correctoin


            booOpto3CorrectionOn = False
            RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = False

        End If

        CheckSmoothing()

    End Sub

    Private Sub BlockOpto4ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles BlockOpto4ToolStripMenuItem.Click

        If BlockOpto4ToolStripMenuItem.Checked = True Then 'Smoothing correction on

            booOpto4CorrectionOn = True

            If BlockOpto1ToolStripMenuItem.Checked = True And _
                BlockOpto2ToolStripMenuItem.Checked = True And _
                BlockOpto3ToolStripMenuItem.Checked = True And _
                BlockOpto4ToolStripMenuItem.Checked = True Then 'This is the last check

                RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = True

            End If

        Else 'Do not apply correctoin


            booOpto4CorrectionOn = False
            RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = False

        End If

        CheckSmoothing()

    End Sub

    Private Sub RefreshesBlockedOnAllOptosToolStripMenuItem_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles RefreshesBlockedOnAllOptosToolStripMenuItem.Click

        ' Sets all four items and flags together, then sends a single SMOO line for the whole
        ' change.
        If RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = True Then 'Smoothing correction on


            booOpto1CorrectionOn = True
            booOpto2CorrectionOn = True
            booOpto3CorrectionOn = True
            booOpto4CorrectionOn = True

            BlockOpto1ToolStripMenuItem.Checked = True
            BlockOpto2ToolStripMenuItem.Checked = True
            BlockOpto3ToolStripMenuItem.Checked = True
            BlockOpto4ToolStripMenuItem.Checked = True

        Else 'Do not apply correctoin

            'if one is at fault, then all should be off

            booOpto1CorrectionOn = False
            booOpto2CorrectionOn = False
            booOpto3CorrectionOn = False
            booOpto4CorrectionOn = False


            BlockOpto1ToolStripMenuItem.Checked = False
            BlockOpto2ToolStripMenuItem.Checked = False
            BlockOpto3ToolStripMenuItem.Checked = False
            BlockOpto4ToolStripMenuItem.Checked = False
        End If

        CheckSmoothing()

    End Sub

    Private Sub Mic1ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles Mic1ToolStripMenuItem.Click

        If Mic1ToolStripMenuItem.Checked = True Then 'Smoothing correction on

            booAudio1CorrectionOn = True

            ' This reads the flags, not the menu items, so booAudio1CorrectionOn and
            ' booAudio2CorrectionOn must stay in step with the Mic items' Checked state.
            If booAudio1CorrectionOn = True And _
                booAudio2CorrectionOn = True Then 'This is the last check

                BothMicsToolStripMenuItem.Checked = True

            End If

        Else 'Do not apply correctoin


            booAudio1CorrectionOn = False
            BothMicsToolStripMenuItem.Checked = False

        End If

        CheckSmoothing()

    End Sub

    Private Sub Mic2ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles Mic2ToolStripMenuItem.Click

        If Mic2ToolStripMenuItem.Checked = True Then 'Smoothing correction on

            booAudio2CorrectionOn = True

            If booAudio1CorrectionOn = True And _
                booAudio2CorrectionOn = True Then 'This is the last check

                BothMicsToolStripMenuItem.Checked = True

            End If

        Else 'Do not apply correctoin


            booAudio2CorrectionOn = False
            BothMicsToolStripMenuItem.Checked = False

        End If

        CheckSmoothing()

    End Sub

    Private Sub BothMicsToolStripMenuItem_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles BothMicsToolStripMenuItem.Click

        If BothMicsToolStripMenuItem.Checked = True Then 'Smoothing correction on


            booAudio1CorrectionOn = True
            booAudio2CorrectionOn = True

            Mic1ToolStripMenuItem.Checked = True
            Mic2ToolStripMenuItem.Checked = True


        Else 'Do not apply correctoin

            booAudio1CorrectionOn = False
            booAudio2CorrectionOn = False

            Mic1ToolStripMenuItem.Checked = False
            Mic2ToolStripMenuItem.Checked = False

        End If

        CheckSmoothing()

    End Sub


    Private Sub FlushUSBBufferToolStripMenuItem1_Click(ByVal sender As System.Object, _
                                                      ByVal e As System.EventArgs) Handles FlushUSBBufferToolStripMenuItem1.Click


        'If connected to computer, then:
        'Set a the port value which tells the BBTK which new
        'mic values to display

        If booCOMPortOrJALROTECConnected = True Then

            '1) set LED array to 0
            'Write port value to the port
            'FLUS
            'dataline

            comPort.PortName = strCOMPort

            ' No reply is awaited; the port closes straight after the command.
            comPort.Open()
            'Set the port value set to 0 to clear all pins (no light as LED's will be off)
            comPort.Write("FLUS" & vbLf)
            comPort.Close()

        End If

    End Sub
    Private Sub DefaultPositonsToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles DefaultPositonsToolStripMenuItem.Click

        'Set the forms to be MDI children of Me

        frmRawData.MdiParent = Me
        frmAnalysis.MdiParent = Me
        frmScopeNEW.MdiParent = Me
        frmNotes.MdiParent = Me

        'Set form size to normal layout

        frmScopeNEW.WindowState = FormWindowState.Normal
        ' Normal state is set first so that the tiling and sizes below are not undone by a
        ' maximized or minimized child.
        frmAnalysis.WindowState = FormWindowState.Normal
        frmRawData.WindowState = FormWindowState.Normal
        frmNotes.WindowState = FormWindowState.Normal

        'Hide notes form
        frmNotes.Hide()

        'Show these forms

        frmScopeNEW.Show()
        ' Notes is hidden while tiling, so the tile divides the space among these three windows
        ' only.
        frmAnalysis.Show()
        frmRawData.Show()

        'Layout forms into columns
        Me.LayoutMdi(MdiLayout.TileHorizontal)

        'Resize raw data window
        frmRawData.Width = Me.Width - 470

        'Show notes window
        frmNotes.Show()

        'Modify other windows to go along side it
        frmNotes.Top = frmRawData.Top
        ' Notes takes the strip to the right of raw data, with the same top and height. With a
        ' main window 1280 wide, raw data becomes 810 wide and notes starts at its right edge.
        frmNotes.Height = frmRawData.Height
        frmNotes.Left = frmRawData.Right

    End Sub

    Private Sub BBTKMemoryDiagnosticCheckToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                                 ByVal e As System.EventArgs) Handles BBTKMemoryDiagnosticCheckToolStripMenuItem.Click

        'Check that BBTK is connected
        If booCOMPortOrJALROTECConnected = True Then

            Dim intMemoryCheckResult As Integer
            Dim strMessageString As String

            strMessageString = "Are you sure you want to check your BBTK's internal memory? This will take approximately 2 minutes."

            ' The DialogResult is stored as an Integer. The default button is Cancel, so pressing
            ' Enter does not start the two-minute check.
            intMemoryCheckResult = MessageBox.Show(strMessageString, _
                                                   "BBTK Memory Check", _
                                                   MessageBoxButtons.YesNoCancel, _
                                                   MessageBoxIcon.Question, _
                                                   MessageBoxDefaultButton.Button3)

            'Yes=6, No=7, Cancel=2

            If intMemoryCheckResult = DialogResult.Yes Then

                lblStatusBarText.Text = "Checking BBTK Internal Memory"

                Call Disable_Main_Interface()

                'Set the cursor to be that of waiting
                Me.Cursor = Cursors.WaitCursor

                'Determine random memory focus
                Dim intMemoryFocus As Integer

                Randomize()
                ' Rnd() is at least 0 and below 1, so Int(Rnd() * 26) is 0 to 25. For example, 0.5
                ' gives 13 + 65 = 78.
                intMemoryFocus = Int(Rnd() * 26) + 65 'Random character code between 65 and 90 inclusive

                'Send check to BBTK

                'Show waiting for BBTK data whilst in bin click routine

                strBuffer = ""
                ' Old reply text is cleared first so the timer cannot match a digit left from an
                ' earlier command.
                rtbReceived.Text = ""

                'Set COM port to the write value
                comPort.PortName = strCOMPort

                ' The port is left open after PARC; tmrRAMCheck_Tick closes it and re-enables the
                ' interface once a result digit is seen.
                comPort.Open()
                'PARC;

                'Set the command PORT
                'PARC
                'parameter
                comPort.Write("PARC" & vbLf)
                ' Sends one uppercase ASCII letter, A to Z, as the PARC parameter.
                comPort.Write("" & Chr(intMemoryFocus) & vbLf)

                'Memory check

                tmrRAMCheck.Enabled = True

            End If

        End If

    End Sub

    Private Sub tmrRAMCheck_Tick(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles tmrRAMCheck.Tick

        ' InStr returns the 1-based position, or 0 when absent, so any '0' anywhere in strBuffer
        ' counts as a pass. The timer has no limit: the wait cursor and disabled interface stay
        ' until a result digit appears.
        If InStr(strBuffer, "0") Then

            tmrRAMCheck.Enabled = False

            'Set the cursor to be the normal cursor
            Me.Cursor = Cursors.Default

            'Update status bar
            lblStatusBarText.Text = "Ready"

            'Show message box
            MessageBox.Show("Your internal BBTK memory has been verified successfully.", _
                            "BBTK Memory Status", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

            Call Enable_Main_Interface()

            comPort.Close()

        End If

        ' This is not an ElseIf, so a buffer holding both digits runs both branches.
        If InStr(strBuffer, "1") Then

            tmrRAMCheck.Enabled = False

            'Set the cursor to be the normal cursor
            Me.Cursor = Cursors.Default

            'Update status bar
            lblStatusBarText.Text = "Ready"

            'Show message box
            MessageBox.Show("A memory parity error has been detected in your BBTK's internal RAM. Please contact the BBTK for advice.", _
                            "BBTK Memory Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)

            Call Enable_Main_Interface()

            comPort.Close()

        End If

    End Sub

    Private Sub tmrFormatCheck_Tick(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles tmrFormatCheck.Tick


        ' Waits for the literal text DONE; anywhere in strBuffer, and the port stays open until it
        ' appears.
        If InStr(strBuffer, "DONE;") Then

            tmrFormatCheck.Enabled = False

            'Set the cursor to be the normal cursor
            Me.Cursor = Cursors.Default

            'Update status bar
            lblStatusBarText.Text = "Ready"

            'Show message box
            MessageBox.Show("Your internal BBTK memory has been formatted successfully.", _
                            "BBTK Format Status", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

            Call Enable_Main_Interface()

            comPort.Close()


        End If

    End Sub

    Private Sub CopyNotesToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                            ByVal e As System.EventArgs) Handles CopyNotesToClipboardToolStripMenuItem.Click



        ' Clipboard.SetText throws on an empty string, so empty notes leave the clipboard
        ' unchanged.
        If frmNotes.txtNotes.Text.Length <> 0 Then

            'copy the notes text to clipboard

            Clipboard.SetText(frmNotes.txtNotes.Text, TextDataFormat.Text)

        End If

    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click


        'Check that BBTK is connected
        If booCOMPortOrJALROTECConnected = True Then

            strBuffer = ""
            rtbReceived.Text = ""

            'FIRM
            'dataline



            'Set COM port 
            comPort.Open()
            comPort.Write("FIRM" & vbLf)
            ' The FIRM reply must already be in strBuffer when Wait(200) returns; it is read only
            ' once.
            Wait(200)

            'Copy global variable to a local variable which we can then manipulate by
            'removing characters not needed


            Dim buffer_copy As String = strBuffer

            ' A ';' marks a complete reply. Its first eight characters are taken as the firmware
            ' version and must be digits, because they are converted with CInt below.
            If InStr(buffer_copy, ";") <> 0 Then

                txtARMVer.Text = Mid(buffer_copy, 1, 8)
            Else
                'ARM version is inaccessible (99999999 due to impossibly huge number to enforce update)
                txtARMVer.Text = "99999999"
                intARMDate = CInt(txtARMVer.Text)
            End If

        Else
            txtARMVer.Text = "99999999"
            intARMDate = CInt(txtARMVer.Text)
            'I'm not changing the state of the COM port here as it
            'messes up everything in the subsroutine for checking what
            'is connected (SecPortScan, ThirdPortScan)
            'If the state is changed to USB before automatic scanner is checked, then
            'the updater scans for the BBTK on the latest USB port which is wrong 
            'and never returns a BBTK. If scanned for on a another USB port, the
            'usb routine will run and when it trys to connect on the first attempt,
            'the updater scanner will store a new USB port value as some other device may
            'be using it (if only for a short period), so will return the wrong value back.
        End If

        ' Resets the state that tmrUpdateCheck_Tick builds up, so a new check does not add to the
        ' previous message or wait count.
        strHTML = ""
        intUpdateServerWaitCount = 0
        intUpdateCount = 0
        strUpdateMessage = ""



        ' Both text boxes must hold whole numbers within Integer range; 99999999 fits, as the
        ' maximum is 2,147,483,647.
        intARMDate = CInt(txtARMVer.Text)
        intPCDate = CInt(txtPCVer.Text)

        'Must then change true to false otherwise all other update checks
        'will only give you 2 options (yes and cancel) as if automatic
        'pc update check is false, then you are not aware of what components you
        'have installed in the first place. This section of code therefore
        'sets that automatic update boolean to false.

        booAutomaticUpdateCheck = False

        wwwUpdateCheck.Navigate("https://" & strJALROTECUpdateServer & "/bbtk_update_check/update.php?pc=" & intPCDate & "&arm=" & intARMDate & "&serial=" & strJALROTECSerial)
        tmrUpdateCheck.Enabled = True

        comPort.Close()

    End Sub

    Private Sub ToolStripLabel_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ToolStripLabel.Click

        frmLineLabels.ShowDialog()

    End Sub

    Private Function IsWebAddress(ByVal strAddress As String) As Boolean

        'Only web addresses may be opened from the update server reply
        Dim uriAddress As Uri = Nothing
        ' TryCreate returns False for empty, relative or malformed text instead of throwing, so
        ' that text is rejected here.
        If Not Uri.TryCreate(strAddress, UriKind.Absolute, uriAddress) Then Return False
        ' Only http and https pass, so the server reply cannot point Process.Start at a local file
        ' or another scheme's handler.
        Return uriAddress.Scheme = Uri.UriSchemeHttp OrElse uriAddress.Scheme = Uri.UriSchemeHttps

    End Function

    Private Sub tmrUpdateCheck_Tick(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles tmrUpdateCheck.Tick



        ' Navigate loads the page in the background, so DocumentText is read again on every tick
        ' until the end marker appears.
        strHTML = wwwUpdateCheck.DocumentText


        ' InStrRev with start -1 searches from the end; Binary makes the match case-sensitive, so
        ' "edat;" does not end the wait.
        If InStrRev(strHTML, "EDAT;", -1, CompareMethod.Binary) <> 0 Then

            tmrUpdateCheck.Enabled = False

            ' The reply is split on ';' and read by position: field 0 is the PC version, 1 the
            ' firmware version, 2 the update address, 3 the push message. For
            ' "120;118;<address>;note;EDAT;" this gives 120 and 118. The reply must hold at least
            ' four fields before EDAT; for these indexes to exist.
            Dim strArray As String() = strHTML.Split(New Char() {";"c})

            intPCServerVersion = CInt(strArray(0)) 'PC version 
            strServerUpdateURL = strArray(2) 'URL
            strServerPushMessage = strArray(3) 'Message to be appended to server PC/ARM message

            ' The PC messages assign rather than append, so each reply starts a new message; the
            ' firmware messages below append to it.
            If booAutomaticUpdateCheck = False AndAlso _
                intPCDate = intPCServerVersion Then
                strUpdateMessage = "You are using the latest version of the PC software." & vbCrLf & vbCrLf
            End If

            If intPCDate < intPCServerVersion Then
                'New version available, do not auto update
                intUpdateCount = intUpdateCount + 1
                strUpdateMessage = "Software ver " & intPCServerVersion & " is now available, " & intPCDate & " currently installed." & vbCrLf & vbCrLf
            End If

            ' A local PC version above the server's also counts as an update, so the BETA notice
            ' reaches the dialog even on the automatic check.
            If intPCDate > intPCServerVersion Then
                intUpdateCount = intUpdateCount + 1
                strUpdateMessage = "You are currently using a BETA version of the PC software and should switch to a final release version when available." & vbCrLf & vbCrLf
            End If

            ' Firmware is compared only on a manual check, where CheckForUpdates has set
            ' booAutomaticUpdateCheck to False; the startup check judges the PC software only.
            If booAutomaticUpdateCheck = False Then

                intARMServerVersion = CInt(strArray(1)) 'ARM version

                ' 99999999 is the local value used when the box gave no version.
                If intARMDate = 99999999 Then
                    'Cannot determine your ARM (BBTK firmware) version
                    strUpdateMessage = strUpdateMessage & "Cannot determine your current version of the BBTK firmware." & vbCrLf & vbCrLf
                Else
                    If intARMDate = intARMServerVersion Then
                        'Carry on
                        strUpdateMessage = strUpdateMessage & "You are using the latest version of the BBTK firmware." & vbCrLf & vbCrLf
                    End If

                    If intARMDate < intARMServerVersion Then
                        'New version available, do not auto update
                        intUpdateCount = intUpdateCount + 1
                        strUpdateMessage = strUpdateMessage & "Firmware ver " & intARMServerVersion & " is now available, " & intARMDate & " currently installed." & vbCrLf & vbCrLf
                    End If

                    If intARMDate > intARMServerVersion Then
                        intUpdateCount = intUpdateCount + 1
                        strUpdateMessage = strUpdateMessage & "You are currently using a BETA version of the BBTK firmware and should switch to a final release version when available." & vbCrLf & vbCrLf
                    End If
                End If

            End If

        Else
            'The data was not retrieved or timed ouy
            'Keep checking for the correct string EDAT; before popping an error / timeout
            intUpdateServerWaitCount = intUpdateServerWaitCount + 1

        End If

        'Connect to server
        'Send ARM version
        'Send PC version

        ' Only a reply that has arrived is reported; a tick that is still waiting goes on to the
        ' error and timeout checks alone.
        If InStrRev(strHTML, "EDAT;", -1, CompareMethod.Binary) <> 0 Then
            strUpdateMessage = strUpdateMessage & strServerPushMessage & vbCrLf & vbCrLf

            ' Any component that differs from the server, newer or older, raises intUpdateCount and
            ' leads to this dialog; No and Cancel do nothing.
            If intUpdateCount > 0 Then
                'Updates available

                Dim result As DialogResult


                result = MessageBox.Show("Updates are available for your Black Box ToolKit." & vbCrLf & vbCrLf & strUpdateMessage & "Would you like to update?", _
                                                         "BBTK Automatic Update Service", _
                                                         MessageBoxButtons.YesNoCancel, _
                                                         MessageBoxIcon.Question)
                ' Process.Start opens whatever the server reply names, so it is only given an address
                ' that IsWebAddress accepts.
                If result = DialogResult.Yes AndAlso IsWebAddress(strServerUpdateURL) Then
                    Process.Start(strServerUpdateURL)
                End If

            ElseIf booAutomaticUpdateCheck = False Then

                'Updates are not available, however you should be able to check the support website if you wish

                Dim result As DialogResult
                result = MessageBox.Show("There are currently no available updates for your Black Box ToolKit." & vbCrLf & vbCrLf & strUpdateMessage & "Would you like to vist the support website anyway?", _
                                                     "BBTK Automatic Update Service", _
                                                     MessageBoxButtons.YesNoCancel, _
                                                     MessageBoxIcon.Question)

                If result = DialogResult.Yes AndAlso IsWebAddress(strServerUpdateURL) Then
                    Process.Start(strServerUpdateURL)
                End If

            End If
        End If

        'Display error if something went wrong whilst communicating with the update server
        If InStrRev(strHTML, "ERROR", -1, CompareMethod.Binary) <> 0 Then
            tmrUpdateCheck.Enabled = False
            MessageBox.Show("An error has occurred when communicating with the update server.", _
                            "BBTK Automatic Update Service", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If

        'Timeout when no reply is recorded from the update server
        If intUpdateServerWaitCount > 15 Then
            tmrUpdateCheck.Enabled = False
            MessageBox.Show("A timeout has occurred when contacting the update server. Please check your network connection.", _
                            "BBTK Automatic Update Service", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub tmrStartup_Tick(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles tmrStartup.Tick


        Try

            ' Disabled first so the startup check runs only once per start.
            tmrStartup.Enabled = False


            'booAutomaticUpdateCheck  lets you know this is an automatic update
            'check, just after the program has loaded so that the user is not
            'pestered too often, for checking every new and then to eventually
            'get an update, only to then say decline but never get asked again.
            'Note if intPCDate is actually above intPCServerVersion then have
            'a BETA warning but have it as a new updated version so as to not have
            'to check UpdateCount as that text would not be added.

            strHTML = ""
            intUpdateServerWaitCount = 0
            intUpdateCount = 0
            strUpdateMessage = ""
            ' Marks this as the automatic check. tmrUpdateCheck_Tick then compares only the PC
            ' version and shows no update dialog when nothing differs.
            booAutomaticUpdateCheck = True

            ' Navigate returns before the page has loaded; the reply is read later from
            ' DocumentText.
            wwwUpdateCheck.Navigate("https://" & strJALROTECUpdateServer & "/bbtk_update_check/update.php?pc=" & intPCDate & "&arm=" & intARMDate & "&serial=" & strJALROTECSerial)
            tmrUpdateCheck.Enabled = True


        Catch ex As Exception

        End Try

    End Sub

    Private Sub SummaryReport_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles SummaryReport.Click

        frmSummaryReport.ShowDialog()

    End Sub

    Private Sub SummaryReportToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles SummaryReportToolStripMenuItem.Click

        frmSummaryReport.ShowDialog()

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Dim prn As New TextPrint(frmRawData.txtRawData.Text)
        prn.Font = New Font("Tahoma", 8)
        prn.Print()
    End Sub


End Class
