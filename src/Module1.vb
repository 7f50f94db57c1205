''' <summary>
''' Holds the application's shared state as public module fields, together with the helpers that
''' fill and use that state. LoadConfigSettings or LoadConfigSettings_mJALROTEC reads appSettings
''' into the config description fields and the scope-line tables. Clear_Variables then copies those
''' descriptions into the per-run RTL fields, so it has to run after one of the loaders.
''' ReadSettingsFile caches a text file line by line into strFileCache, and FileSectionData looks up
''' the line that follows a given header in that cache. SaveConfigSettings writes one key back to
''' the exe config, while MainProgressBar, Wait and EnableModuleButtons act on frmMain or pump the
''' message loop; ToHMSmS formats microsecond times and TextPrint splits a string across printed
''' pages.
''' </summary>
Module Module1

    '**********************************************************
    '* Define global strings for the file processing
    Public strFileSection As String
    ''' <summary>
    ''' Result slot for FileSectionData: it holds the line after the matched header, or an empty
    ''' string when no header matches, and it keeps that value until the next lookup.
    ''' </summary>
    Public strFileData As String
    ''' <summary>
    ''' Bounds 0 to 1000 give 1001 slots. ReadSettingsFile fills them from slot 1 and never writes
    ''' slot 0, and the last slot it writes holds the Nothing that marks the end of the file.
    ''' </summary>
    Public strFileCache(1000) As String
    ''' <summary>
    ''' Set by ReadSettingsFile to the last slot it filled, counting the end marker, so a three-line
    ''' file gives 4. FileSectionData scans slots 1 through this value.
    ''' </summary>
    Public intFileLineCount As Integer

    '**********************************************************
    '* Setup the program global variables
    Public booFirstRun As Boolean = True

    ' Test for sensor line active
    Public booDataPresentOnLine As Boolean = True

    ' Test for a shown line with or without changes on the scope
    Public booShowEmptyLineOnScope As Boolean = True

    Public booGlobalDebug As Boolean


    '**********************************************************

    Public lngProgressValue As Long
    Public lngProgressOutOf As Long
    Public intProgressPercentage As Integer
    ''' <summary>
    ''' Starts at 0, so a first MainProgressBar call whose percentage truncates to 0 (for example 1
    ''' of 500) is skipped as a repeat and does not repaint the bar.
    ''' </summary>
    Public intProgressPercentageLastVal As Integer = 0

    Public intARMDate As Integer = 20160301
    ''' <summary>
    ''' LoadConfigSettings overwrites this with a fixed value on every load, whatever the config
    ''' file holds.
    ''' </summary>
    Public intPCDate As Integer
    Public intMaxEvents = 200
    Public intEGMaxEvents = 100

    Public booAutomaticUpdateCheck As Boolean

    ' DSCAR Data Tables Definition (output files)
    Public strRTLFilename As String
    Public strShortRTLFilename As String
    ''' <summary>
    ''' Clear_Variables empties the DSCAR and EG name pairs only; the RTL, DSC, EGPT and DSRE full
    ''' and short names keep whatever they last held.
    ''' </summary>
    Public strDSCARFilename As String
    Public strShortDSCARFilename As String
    Public strEGFilename As String
    Public strShortEGFilename As String
    Public strDSCFilename As String
    Public strShortDSCFilename As String
    Public strEGPTFilename As String
    Public strShortEGPTFilename As String
    Public strDSREFilename As String
    Public strshortDSREFilename As String

    '**********************************************************
    '* Setup DSCAR capture variables
    Public intTotalNoOfAnalysisLines As Integer

    '**********************************************************
    '* DSCAR Run-time Variables
    Public lngTotalRunTime As Long

    Public strVideoHelpURL As String
    Public strBrowserHelpURL As String

    ''' <summary>
    ''' LoadConfigSettings reads both of these as raw text from the JALROTECSerialPort and
    ''' JALROTECBaudRate keys, without any parsing or checking.
    ''' </summary>
    Public strCOMPort As String
    Public strBaudRate As String
    Public optDefaultDSCTimeLimit As Integer
    Public optDefaultDSCARTimeLimit As Integer

    Public strJALROTECUser As String
    Public strJALROTECOrg As String
    Public strJALROTECSerial As String
    Public strJALROTECUpdateServer As String

    '* Setup scope line default mappings in the config file
    Public intConfigSTMAudioIn1 As Integer
    Public intConfigSTMAudioIn2 As Integer
    Public intConfigSTMAudioOut1 As Integer
    Public intConfigSTMAudioOut2 As Integer
    Public intConfigSTMOpto1 As Integer
    Public intConfigSTMOpto2 As Integer
    Public intConfigSTMOpto3 As Integer
    Public intConfigSTMOpto4 As Integer

    '* Scope line mappings
    Public intSTMAudioIn1 As Integer
    Public intSTMAudioIn2 As Integer
    Public intSTMAudioOut1 As Integer
    Public intSTMAudioOut2 As Integer
    Public intSTMOpto1 As Integer
    Public intSTMOpto2 As Integer
    Public intSTMOpto3 As Integer
    Public intSTMOpto4 As Integer

    '* Setup scope Opto blocking default mappings in the config file
    Public intConfigOpto1RefreshBlock As Integer
    Public intConfigOpto2RefreshBlock As Integer
    Public intConfigOpto3RefreshBlock As Integer
    Public intConfigOpto4RefreshBlock As Integer
    ' Setup scope Audio correction
    Public intConfigAudio1Correction As Integer = -1
    Public intConfigAudio2Correction As Integer = -1
    ' Opto blocking running on generation
    Public booOpto1CorrectionOn As Boolean = False
    Public booOpto2CorrectionOn As Boolean = False
    Public booOpto3CorrectionOn As Boolean = False
    Public booOpto4CorrectionOn As Boolean = False
    ' Audio correction running on generation
    Public booAudio1CorrectionOn As Boolean = True
    Public booAudio2CorrectionOn As Boolean = True
    Public booRTLAudio1CorrectionOn As Boolean = False
    Public booRTLAudio2CorrectionOn As Boolean = False
    Public booRTLOpto1CorrectionOn As Boolean = False
    Public booRTLOpto2CorrectionOn As Boolean = False
    Public booRTLOpto3CorrectionOn As Boolean = False
    Public booRTLOpto4CorrectionOn As Boolean = False

    ' REAL_UP_TIME
    Public intRTLPCDate As Integer
    Public intRTLARMDate As Integer
    Public intRTLSTMAudioIn1 As Integer
    Public intRTLSTMAudioIn2 As Integer
    Public intRTLSTMAudioOut1 As Integer
    Public intRTLSTMAudioOut2 As Integer
    Public intRTLSTMOpto1 As Integer
    Public intRTLSTMOpto2 As Integer
    Public intRTLSTMOpto3 As Integer
    Public intRTLSTMOpto4 As Integer

    ''' <summary>
    ''' Per-run copies of the strConfig description fields, refreshed by Clear_Variables.
    ''' </summary>
    Public strRTLKeypad4Description As String
    Public strRTLKeypad3Description As String
    Public strRTLKeypad2Description As String
    Public strRTLKeypad1Description As String
    Public strRTLOpto4Description As String
    Public strRTLOpto3Description As String
    Public strRTLOpto2Description As String
    Public strRTLOpto1Description As String
    Public strRTLTTLIn2Description As String
    Public strRTLTTLIn1Description As String
    Public strRTLAudIn2Description As String
    Public strRTLAudIn1Description As String
    Public strRTLASC4Description As String
    Public strRTLASC3Description As String
    Public strRTLASC2Description As String
    Public strRTLASC1Description As String
    Public strRTLTTLOut2Description As String
    Public strRTLTTLOut1Description As String
    Public strRTLAudOut2Description As String
    Public strRTLAudOut1Description As String

    '**********************************************************
    ' SYSTEM STATUS VARIABLES
    Public strMessageTitle As String
    Public strMessage As String
    ''' <summary>
    ''' LoadConfigSettings fills strJALROTECMode, strStartupJALROTECMode and strInterfaceType from
    ''' the StartupMode key and copies strInterfaceType into strLastIterfaceType, so all four agree
    ''' right after a load.
    ''' </summary>
    Public strJALROTECMode As String
    Public strStartupJALROTECMode As String
    Public strInterfaceType As String
    Public strLastIterfaceType As String
    Public strLastFileJALROTECMode As String

    '**********************************************************
    '  STRUCTURE 1500 (100% of throughput per line)

    '**********************************************************
    ' SYSTEM COUNTERS
    Public intLineCounter As Long
    Public intLineCounterTTLe As Long

    '* Setup line change data buffer to deal with simultaneous changes
    Public strRawData(262200) As String
    Public strRawDataTTLe(262200) As String
    Public strBuffer As String
    Public intDataPointCount As Integer

    '**********************************************************
    '* Setup DSCAR Scope Variables
    '* Scope 1 = 17 seconds, takes X,Y input data in, processes it and
    '* sends out a block of the 1500 X points as X data and the matching
    '* 1500 Y points as Y data.
    Public dblXData(10000) As Double
    Public dblYData(10000) As Double
    ''' <summary>
    ''' The loaders fill strScopeLabelDefaults at indexes 0 to 19, one lower than the number in the
    ''' key name, so neither loader writes index 20.
    ''' </summary>
    Public strLineLabels(20) As String
    Public strScopeLabelDefaults(20) As String
    ''' <summary>
    ''' Sized 0 to 36, which matches the 36 one-based slots of the scope-line tables filled in
    ''' LoadConfigSettings.
    ''' </summary>
    Public intDataPointCounter(36) As Integer
    Public intDataPointCounterPreview(36) As Integer
    Public intGraphDataSampleStart As Integer
    Public intGraphDataMax As Integer
    Public dblYGraphData(10000) As Double
    Public strGraphColumnHeader As String
    Public intScopeViewMins As Integer = 5
    Public intScopePageViews As Integer = 1
    Public lngGraphHistoryCapacity As Long = 2000000
    Public intMaxChangesPerScopeLine As Integer = 360000
    Public booCursorMeasure As Boolean
    Public booGraphCursor As Boolean

    ''' <summary>
    ''' Scratch fields that ToHMSmS writes on every call. Because they are shared module state,
    ''' HMSmS keeps the last formatted result, and a call made while another is still running would
    ''' overwrite the fields.
    ''' </summary>
    Public ts As TimeSpan
    Public totHrs As Integer
    Public H As String
    Public M As String
    Public S As String
    Public HMSmS As String
    Public mS As String

    ''' <summary>
    ''' Clear_Variables resets the runtime, samples, events, soak rate and capture date and time
    ''' fields; lngEventsLoaded is not reset there.
    ''' </summary>
    Public lngLastCaptureRuntime As Long
    Public lngLastSamplesTaken As Long
    Public lngLastEventsDetected As Long
    Public lngEventsLoaded As Long
    Public strLastCaptureDate As String
    Public strLastCaptureTime As String
    Public dblLastSoakRate As Double

    ' Graph constraints
    Public intMinScopeValue As Long
    Public intMaxScopeValue As Long

    '* Audio smoothing correction value based on breadboard testing
    Public intAudioBlockingCorrection As Integer = 20
    Public intOptoBlockingCorrection As Integer = 20

    '* Config file variables
    Public strScopeLineINIConfig(36) As String
    Public strScopeLineLabelConfig(36) As String
    Public strScopeLineDescriptionConfig(36) As String
    Public intScopeLineSpreadsheetColOnset(36) As Integer

    '* Smoothing port value Variables
    Public strSmoothingCorrectionPortValue As String

    '* mJALROTEC Config settings
    Public booCOMPortOrJALROTECConnected As Boolean = False

    '* Configuration file descriptions
    Public strConfigKeypad4Description As String
    Public strConfigKeypad3Description As String
    Public strConfigKeypad2Description As String
    Public strConfigKeypad1Description As String
    Public strConfigOpto4Description As String
    Public strConfigOpto3Description As String
    Public strConfigOpto2Description As String
    Public strConfigOpto1Description As String
    Public strConfigTTLIn2Description As String
    Public strConfigTTLIn1Description As String
    Public strConfigAudIn2Description As String
    Public strConfigAudIn1Description As String
    Public strConfigASC4Description As String
    Public strConfigASC3Description As String
    Public strConfigASC2Description As String
    Public strConfigASC1Description As String
    Public strConfigTTLOut2Description As String
    Public strConfigTTLOut1Description As String
    Public strConfigAudOut2Description As String
    Public strConfigAudOut1Description As String

    Public booRKACalibrationOtherLinesActive As Boolean = False

    ''' <summary>
    ''' The parameter has the same name as the module field strFileSection, so inside this method it
    ''' hides that field, and the field is neither read nor changed here.
    ''' </summary>
    Public Sub FileSectionData(ByVal strFileSection As String)
        Dim intLoopCounter As Integer
        Dim booSectionFound As Boolean

        ' Cleared first so that a failed search leaves an empty result rather than the value from
        ' the previous lookup.
        strFileData = ""

        ' Scans only up to intFileLineCount, so ReadSettingsFile must have run first. The first
        ' exact match wins and later copies of the same header are ignored. For example, with slot
        ' 5 holding "[ASC1Description]" and slot 6 holding "Door", passing "[ASC1Description]"
        ' sets strFileData to "Door".
        For intLoopCounter = 1 To intFileLineCount
            If strFileCache(intLoopCounter) = strFileSection Then
                ' Takes only the single line after the header. A header on the last real line of
                ' the file returns the Nothing end marker instead of text.
                strFileData = strFileCache(intLoopCounter + 1)
                booSectionFound = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Caches a text file into strFileCache starting at slot 1 and records the filled count in
    ''' intFileLineCount, ready for FileSectionData.
    ''' </summary>
    Public Sub ReadSettingsFile(ByVal strFileName As String)
        ' The reader is opened before the Try, so a missing or unreadable file throws here without
        ' reaching the Finally block.
        Dim objReader As New System.IO.StreamReader(strFileName)
        ' The reader is closed in Finally, so a read error or a file too long for the cache does
        ' not leave the file open.
        Try
            Dim strFileContents As String
            ' Counting restarts at 0 on each call, but slots above the new count keep lines from
            ' an earlier, longer file.
            intFileLineCount = 0
            ' The first line is read before the loop, so an empty file still stores one entry: the
            ' count is 1 and slot 1 is Nothing.
            strFileContents = objReader.ReadLine
            intFileLineCount = intFileLineCount + 1
            strFileCache(intFileLineCount) = strFileContents
            ' The loop stores the Nothing that ReadLine returns at the end of the file before the
            ' test stops it, so a three-line file fills slots 1 to 4. The highest slot is 1000, so
            ' a file of up to 999 lines fits and one more line throws.
            Do Until strFileContents Is Nothing
                strFileContents = objReader.ReadLine
                intFileLineCount = intFileLineCount + 1
                strFileCache(intFileLineCount) = strFileContents
            Loop
        Finally
            objReader.Close()
            objReader.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Maps a progress fraction onto frmMain's bar in steps of five. The parameters have no
    ''' declared type, so they arrive as Object values and hide the module fields of the same names,
    ''' which this method leaves unchanged.
    ''' </summary>
    Public Sub MainProgressBar(ByVal lngProgressValue, ByVal lngProgressOutOf)
        ' A zero value or a zero total skips the update, which also avoids a division by zero.
        If lngProgressValue <> 0 And lngProgressOutOf <> 0 Then
            ' Int rounds down, so 37 of 120 gives 30.83 and the percentage becomes 30.
            intProgressPercentage = CInt(Int((lngProgressValue / lngProgressOutOf) * 100))
            ' Percentages above 100 and repeats of the last shown value are skipped, which limits
            ' the repaint and DoEvents call to one per change of percentage.
            If Not intProgressPercentageLastVal = intProgressPercentage And intProgressPercentage <= 100 Then
                ' Each percentage is rounded up to the next multiple of five, with 0 to 5 shown as
                ' 5, so 30 shows 30 and 31 shows 35. A negative percentage matches no case, so the
                ' bar keeps its old value while the last value and the repaint still update.
                Select Case intProgressPercentage
                    Case 0 To 5
                        frmMain.prgProgressBar.Value = 5
                    Case 6 To 10
                        frmMain.prgProgressBar.Value = 10
                    Case 11 To 15
                        frmMain.prgProgressBar.Value = 15
                    Case 16 To 20
                        frmMain.prgProgressBar.Value = 20
                    Case 21 To 25
                        frmMain.prgProgressBar.Value = 25
                    Case 26 To 30
                        frmMain.prgProgressBar.Value = 30
                    Case 31 To 35
                        frmMain.prgProgressBar.Value = 35
                    Case 36 To 40
                        frmMain.prgProgressBar.Value = 40
                    Case 41 To 45
                        frmMain.prgProgressBar.Value = 45
                    Case 46 To 50
                        frmMain.prgProgressBar.Value = 50
                    Case 51 To 55
                        frmMain.prgProgressBar.Value = 55
                    Case 56 To 60
                        frmMain.prgProgressBar.Value = 60
                    Case 61 To 65
                        frmMain.prgProgressBar.Value = 65
                    Case 66 To 70
                        frmMain.prgProgressBar.Value = 70
                    Case 71 To 75
                        frmMain.prgProgressBar.Value = 75
                    Case 76 To 80
                        frmMain.prgProgressBar.Value = 80
                    Case 81 To 85
                        frmMain.prgProgressBar.Value = 85
                    Case 86 To 90
                        frmMain.prgProgressBar.Value = 90
                    Case 91 To 95
                        frmMain.prgProgressBar.Value = 95
                    Case 96 To 100
                        frmMain.prgProgressBar.Value = 100
                End Select
                ' Recorded after the Select, so the next call compares against this percentage
                ' even when no case matched.
                intProgressPercentageLastVal = intProgressPercentage
                frmMain.prgProgressBar.Invalidate()
                ' Pumps pending messages so the repaint appears while the caller keeps working on
                ' the UI thread. Any other queued input, such as clicks, can also run at this
                ' point.
                Application.DoEvents()
            End If
        End If
    End Sub


    '** LOAD CONFIG SETTINGS
    Public Sub LoadConfigSettings()
        ' Reads the full-interface settings into the module fields, builds all 36 scope-line slots
        ' and sets frmMain's blocking and smoothing menu items to match the loaded values.
        Dim intLoop As Integer

        intPCDate = 20240102

        strJALROTECUser = Configuration.ConfigurationManager.AppSettings("JALROTECUser")
        strJALROTECOrg = Configuration.ConfigurationManager.AppSettings("JALROTECOrg")
        strJALROTECSerial = Configuration.ConfigurationManager.AppSettings("JALROTECSerial")
        strJALROTECUpdateServer = Configuration.ConfigurationManager.AppSettings("JALROTECUpdateServer")

        ' Get startup interface type
        strJALROTECMode = Configuration.ConfigurationManager.AppSettings("StartupMode")
        strStartupJALROTECMode = Configuration.ConfigurationManager.AppSettings("StartupMode")
        strInterfaceType = Configuration.ConfigurationManager.AppSettings("StartupMode")
        strLastIterfaceType = strInterfaceType

        'Get COM port settings
        strCOMPort = Configuration.ConfigurationManager.AppSettings("JALROTECSerialPort")
        strBaudRate = Configuration.ConfigurationManager.AppSettings("JALROTECBaudRate")

        ' Get default timeout for counter type modules
        optDefaultDSCTimeLimit = Configuration.ConfigurationManager.AppSettings("DSCTimeLimit")
        optDefaultDSCARTimeLimit = Configuration.ConfigurationManager.AppSettings("DSCARTimeLimit")

        ' Setup scope line default mappings in the config file
        intConfigSTMAudioIn1 = Configuration.ConfigurationManager.AppSettings("STMAudioIn1")
        intConfigSTMAudioIn2 = Configuration.ConfigurationManager.AppSettings("STMAudioIn2")
        intConfigSTMAudioOut1 = Configuration.ConfigurationManager.AppSettings("STMAudioOut1")
        intConfigSTMAudioOut2 = Configuration.ConfigurationManager.AppSettings("STMAudioOut2")
        intConfigSTMOpto1 = Configuration.ConfigurationManager.AppSettings("STMOpto1")
        intConfigSTMOpto2 = Configuration.ConfigurationManager.AppSettings("STMOpto2")
        intConfigSTMOpto3 = Configuration.ConfigurationManager.AppSettings("STMOpto3")
        intConfigSTMOpto4 = Configuration.ConfigurationManager.AppSettings("STMOpto4")

        ' Setup opto refresh block
        intConfigOpto1RefreshBlock = Configuration.ConfigurationManager.AppSettings("Opto1RefreshBlock")
        intConfigOpto2RefreshBlock = Configuration.ConfigurationManager.AppSettings("Opto2RefreshBlock")
        intConfigOpto3RefreshBlock = Configuration.ConfigurationManager.AppSettings("Opto3RefreshBlock")
        intConfigOpto4RefreshBlock = Configuration.ConfigurationManager.AppSettings("Opto4RefreshBlock")

        ' Setup Audio correction
        intConfigAudio1Correction = Configuration.ConfigurationManager.AppSettings("AudioIn1Smoothing")
        intConfigAudio2Correction = Configuration.ConfigurationManager.AppSettings("AudioIn2Smoothing")

        '* Load the scope line names from the config file
        For intLoop = 1 To 20
            strScopeLabelDefaults(intLoop - 1) = Configuration.ConfigurationManager.AppSettings("ScopeLine" & intLoop)
        Next

        ' DSCAR configuraiton settings
        strConfigKeypad4Description = Configuration.ConfigurationManager.AppSettings("Keypad4Description")
        strConfigKeypad3Description = Configuration.ConfigurationManager.AppSettings("Keypad3Description")
        strConfigKeypad2Description = Configuration.ConfigurationManager.AppSettings("Keypad2Description")
        strConfigKeypad1Description = Configuration.ConfigurationManager.AppSettings("Keypad1Description")
        strConfigOpto4Description = Configuration.ConfigurationManager.AppSettings("Opto4Description")
        strConfigOpto3Description = Configuration.ConfigurationManager.AppSettings("Opto3Description")
        strConfigOpto2Description = Configuration.ConfigurationManager.AppSettings("Opto2Description")
        strConfigOpto1Description = Configuration.ConfigurationManager.AppSettings("Opto1Description")
        strConfigTTLIn2Description = Configuration.ConfigurationManager.AppSettings("TTLIn2Description")
        strConfigTTLIn1Description = Configuration.ConfigurationManager.AppSettings("TTLIn1Description")
        strConfigAudIn2Description = Configuration.ConfigurationManager.AppSettings("AudIn2Description")
        strConfigAudIn1Description = Configuration.ConfigurationManager.AppSettings("AudIn1Description")
        strConfigASC4Description = Configuration.ConfigurationManager.AppSettings("ASC4Description")
        strConfigASC3Description = Configuration.ConfigurationManager.AppSettings("ASC3Description")
        strConfigASC2Description = Configuration.ConfigurationManager.AppSettings("ASC2Description")
        strConfigASC1Description = Configuration.ConfigurationManager.AppSettings("ASC1Description")
        strConfigTTLOut2Description = Configuration.ConfigurationManager.AppSettings("TTLOut2Description")
        strConfigTTLOut1Description = Configuration.ConfigurationManager.AppSettings("TTLOut1Description")
        strConfigAudOut2Description = Configuration.ConfigurationManager.AppSettings("AudOut2Description")
        strConfigAudOut1Description = Configuration.ConfigurationManager.AppSettings("AudOut1Description")

        ' Setup scope labels
        strScopeLineINIConfig(1) = "[Keypad4Description]"
        strScopeLineLabelConfig(1) = "Keypad 4"
        strScopeLineDescriptionConfig(1) = Configuration.ConfigurationManager.AppSettings("Keypad4Description")
        intScopeLineSpreadsheetColOnset(1) = 0
        strScopeLineINIConfig(2) = "[Keypad3Description]"
        strScopeLineLabelConfig(2) = "Keypad 3"
        strScopeLineDescriptionConfig(2) = Configuration.ConfigurationManager.AppSettings("Keypad3Description")
        intScopeLineSpreadsheetColOnset(2) = 3
        strScopeLineINIConfig(3) = "[Keypad2Description]"
        strScopeLineLabelConfig(3) = "Keypad 2"
        strScopeLineDescriptionConfig(3) = Configuration.ConfigurationManager.AppSettings("Keypad2Description")
        intScopeLineSpreadsheetColOnset(3) = 6
        strScopeLineINIConfig(4) = "[Keypad1Description]"
        strScopeLineLabelConfig(4) = "Keypad 1"
        strScopeLineDescriptionConfig(4) = Configuration.ConfigurationManager.AppSettings("Keypad1Description")
        intScopeLineSpreadsheetColOnset(4) = 9
        strScopeLineINIConfig(5) = "[Opto4Description]"
        strScopeLineLabelConfig(5) = "Opto 4"
        strScopeLineDescriptionConfig(5) = Configuration.ConfigurationManager.AppSettings("Opto4Description")
        intScopeLineSpreadsheetColOnset(5) = 12
        strScopeLineINIConfig(6) = "[Opto3Description]"
        strScopeLineLabelConfig(6) = "Opto 3"
        strScopeLineDescriptionConfig(6) = Configuration.ConfigurationManager.AppSettings("Opto3Description")
        intScopeLineSpreadsheetColOnset(6) = 15
        strScopeLineINIConfig(7) = "[Opto2Description]"
        strScopeLineLabelConfig(7) = "Opto 2"
        strScopeLineDescriptionConfig(7) = Configuration.ConfigurationManager.AppSettings("Opto2Description")
        intScopeLineSpreadsheetColOnset(7) = 18
        strScopeLineINIConfig(8) = "[Opto1Description]"
        strScopeLineLabelConfig(8) = "Opto 1"
        strScopeLineDescriptionConfig(8) = Configuration.ConfigurationManager.AppSettings("Opto1Description")
        intScopeLineSpreadsheetColOnset(8) = 21
        strScopeLineINIConfig(9) = "[TTLIn2Description]"
        strScopeLineLabelConfig(9) = "TTL in 2"
        strScopeLineDescriptionConfig(9) = Configuration.ConfigurationManager.AppSettings("TTLIn2Description")
        intScopeLineSpreadsheetColOnset(9) = 24
        strScopeLineINIConfig(10) = "[TTLIn1Description]"
        strScopeLineLabelConfig(10) = "TTL in 1"
        strScopeLineDescriptionConfig(10) = Configuration.ConfigurationManager.AppSettings("TTLIn1Description")
        intScopeLineSpreadsheetColOnset(10) = 27
        strScopeLineINIConfig(11) = "[AudIn2Description]"
        strScopeLineLabelConfig(11) = "Mic 2/APT R"
        strScopeLineDescriptionConfig(11) = Configuration.ConfigurationManager.AppSettings("AudIn2Description")
        intScopeLineSpreadsheetColOnset(11) = 30
        strScopeLineINIConfig(12) = "[AudIn1Description]"
        strScopeLineLabelConfig(12) = "Mic 1/APT L"
        strScopeLineDescriptionConfig(12) = Configuration.ConfigurationManager.AppSettings("AudIn1Description")
        intScopeLineSpreadsheetColOnset(12) = 33
        strScopeLineINIConfig(13) = "[ASC4Description]"
        strScopeLineLabelConfig(13) = "Act close 4"
        strScopeLineDescriptionConfig(13) = Configuration.ConfigurationManager.AppSettings("ASC4Description")
        intScopeLineSpreadsheetColOnset(13) = 36
        strScopeLineINIConfig(14) = "[ASC3Description]"
        strScopeLineLabelConfig(14) = "Act close 3"
        strScopeLineDescriptionConfig(14) = Configuration.ConfigurationManager.AppSettings("ASC3Description")
        intScopeLineSpreadsheetColOnset(14) = 39
        strScopeLineINIConfig(15) = "[ASC2Description]"
        strScopeLineLabelConfig(15) = "Act close 2"
        strScopeLineDescriptionConfig(15) = Configuration.ConfigurationManager.AppSettings("ASC2Description")
        intScopeLineSpreadsheetColOnset(15) = 42
        strScopeLineINIConfig(16) = "[ASC1Description]"
        strScopeLineLabelConfig(16) = "Act close 1"
        strScopeLineDescriptionConfig(16) = Configuration.ConfigurationManager.AppSettings("ASC1Description")
        intScopeLineSpreadsheetColOnset(16) = 45
        strScopeLineINIConfig(17) = "[TTLOut2Description]"
        strScopeLineLabelConfig(17) = "TTL out 2"
        strScopeLineDescriptionConfig(17) = Configuration.ConfigurationManager.AppSettings("TTLOut2Description")
        intScopeLineSpreadsheetColOnset(17) = 48
        strScopeLineINIConfig(18) = "[TTLOut1Description]"
        strScopeLineLabelConfig(18) = "TTL out 1"
        strScopeLineDescriptionConfig(18) = Configuration.ConfigurationManager.AppSettings("TTLOut1Description")
        intScopeLineSpreadsheetColOnset(18) = 51
        strScopeLineINIConfig(19) = "[AudOut2Description]"
        strScopeLineLabelConfig(19) = "Sounder 2"
        strScopeLineDescriptionConfig(19) = Configuration.ConfigurationManager.AppSettings("AudOut2Description")
        intScopeLineSpreadsheetColOnset(19) = 54
        strScopeLineINIConfig(20) = "[AudOut1Description]"
        strScopeLineLabelConfig(20) = "Sounder 1"
        strScopeLineDescriptionConfig(20) = Configuration.ConfigurationManager.AppSettings("AudOut1Description")
        intScopeLineSpreadsheetColOnset(20) = 57

        ' Slots 21 to 36 add the TTLe inputs 8 to 1 and outputs 8 to 1 and continue the onsets
        ' from 60 to 105. LoadConfigSettings_mJALROTEC does not rewrite these slots.
        strScopeLineINIConfig(21) = "[TTLeIn8Description]"
        strScopeLineLabelConfig(21) = "TTLe in 8"
        strScopeLineDescriptionConfig(21) = Configuration.ConfigurationManager.AppSettings("TTLeIn8Description")
        intScopeLineSpreadsheetColOnset(21) = 60

        strScopeLineINIConfig(22) = "[TTLeIn7Description]"
        strScopeLineLabelConfig(22) = "TTLe in 7"
        strScopeLineDescriptionConfig(22) = Configuration.ConfigurationManager.AppSettings("TTLeIn7Description")
        intScopeLineSpreadsheetColOnset(22) = 63

        strScopeLineINIConfig(23) = "[TTLeIn6Description]"
        strScopeLineLabelConfig(23) = "TTLe in 6"
        strScopeLineDescriptionConfig(23) = Configuration.ConfigurationManager.AppSettings("TTLeIn6Description")
        intScopeLineSpreadsheetColOnset(23) = 66

        strScopeLineINIConfig(24) = "[TTLeIn5Description]"
        strScopeLineLabelConfig(24) = "TTLe in 5"
        strScopeLineDescriptionConfig(24) = Configuration.ConfigurationManager.AppSettings("TTLeIn5Description")
        intScopeLineSpreadsheetColOnset(24) = 69

        strScopeLineINIConfig(25) = "[TTLeIn4Description]"
        strScopeLineLabelConfig(25) = "TTLe in 4"
        strScopeLineDescriptionConfig(25) = Configuration.ConfigurationManager.AppSettings("TTLeIn4Description")
        intScopeLineSpreadsheetColOnset(25) = 72

        strScopeLineINIConfig(26) = "[TTLeIn3Description]"
        strScopeLineLabelConfig(26) = "TTLe in 3"
        strScopeLineDescriptionConfig(26) = Configuration.ConfigurationManager.AppSettings("TTLeIn3Description")
        intScopeLineSpreadsheetColOnset(26) = 75

        strScopeLineINIConfig(27) = "[TTLeIn2Description]"
        strScopeLineLabelConfig(27) = "TTLe in 2"
        strScopeLineDescriptionConfig(27) = Configuration.ConfigurationManager.AppSettings("TTLeIn2Description")
        intScopeLineSpreadsheetColOnset(27) = 78

        strScopeLineINIConfig(28) = "[TTLeIn1Description]"
        strScopeLineLabelConfig(28) = "TTLe in 1"
        strScopeLineDescriptionConfig(28) = Configuration.ConfigurationManager.AppSettings("TTLeIn1Description")
        intScopeLineSpreadsheetColOnset(28) = 81

        strScopeLineINIConfig(29) = "[TTLeOut8Description]"
        strScopeLineLabelConfig(29) = "TTLe out 8"
        strScopeLineDescriptionConfig(29) = Configuration.ConfigurationManager.AppSettings("TTLeOut8Description")
        intScopeLineSpreadsheetColOnset(29) = 84

        strScopeLineINIConfig(30) = "[TTLeOut7Description]"
        strScopeLineLabelConfig(30) = "TTLe out 7"
        strScopeLineDescriptionConfig(30) = Configuration.ConfigurationManager.AppSettings("TTLeOut7Description")
        intScopeLineSpreadsheetColOnset(30) = 87

        strScopeLineINIConfig(31) = "[TTLeOut6Description]"
        strScopeLineLabelConfig(31) = "TTLe out 6"
        strScopeLineDescriptionConfig(31) = Configuration.ConfigurationManager.AppSettings("TTLeOut6Description")
        intScopeLineSpreadsheetColOnset(31) = 90

        strScopeLineINIConfig(32) = "[TTLeOut5Description]"
        strScopeLineLabelConfig(32) = "TTLe out 5"
        strScopeLineDescriptionConfig(32) = Configuration.ConfigurationManager.AppSettings("TTLeOut5Description")
        intScopeLineSpreadsheetColOnset(32) = 93

        strScopeLineINIConfig(33) = "[TTLeOut4Description]"
        strScopeLineLabelConfig(33) = "TTLe out 4"
        strScopeLineDescriptionConfig(33) = Configuration.ConfigurationManager.AppSettings("TTLeOut4Description")
        intScopeLineSpreadsheetColOnset(33) = 96

        strScopeLineINIConfig(34) = "[TTLeOut3Description]"
        strScopeLineLabelConfig(34) = "TTLe out 3"
        strScopeLineDescriptionConfig(34) = Configuration.ConfigurationManager.AppSettings("TTLeOut3Description")
        intScopeLineSpreadsheetColOnset(34) = 99

        strScopeLineINIConfig(35) = "[TTLeOut2Description]"
        strScopeLineLabelConfig(35) = "TTLe out 2"
        strScopeLineDescriptionConfig(35) = Configuration.ConfigurationManager.AppSettings("TTLeOut2Description")
        intScopeLineSpreadsheetColOnset(35) = 102

        strScopeLineINIConfig(36) = "[TTLeOut1Description]"
        strScopeLineLabelConfig(36) = "TTLe out 1"
        strScopeLineDescriptionConfig(36) = Configuration.ConfigurationManager.AppSettings("TTLeOut1Description")
        intScopeLineSpreadsheetColOnset(36) = 105

        ' Setup opto refresh block menu options
        frmMain.BlockOpto1ToolStripMenuItem.Checked = CBool(intConfigOpto1RefreshBlock)
        frmMain.BlockOpto2ToolStripMenuItem.Checked = CBool(intConfigOpto2RefreshBlock)
        frmMain.BlockOpto3ToolStripMenuItem.Checked = CBool(intConfigOpto3RefreshBlock)
        frmMain.BlockOpto4ToolStripMenuItem.Checked = CBool(intConfigOpto4RefreshBlock)
        booOpto1CorrectionOn = CBool(intConfigOpto1RefreshBlock)
        booOpto2CorrectionOn = CBool(intConfigOpto2RefreshBlock)
        booOpto3CorrectionOn = CBool(intConfigOpto3RefreshBlock)
        booOpto4CorrectionOn = CBool(intConfigOpto4RefreshBlock)
        ' The combined item is only ever set to True here and never cleared, so a True from an
        ' earlier load stays if a later load turns any opto off.
        If intConfigOpto1RefreshBlock = 1 And intConfigOpto2RefreshBlock = 1 And intConfigOpto3RefreshBlock = 1 And intConfigOpto4RefreshBlock = 1 Then
            frmMain.RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = True
        End If
        ' At each load the RTL flags start with the same values as the general flags.
        booRTLOpto1CorrectionOn = CBool(intConfigOpto1RefreshBlock)
        booRTLOpto2CorrectionOn = CBool(intConfigOpto2RefreshBlock)
        booRTLOpto3CorrectionOn = CBool(intConfigOpto3RefreshBlock)
        booRTLOpto4CorrectionOn = CBool(intConfigOpto4RefreshBlock)

        ' Setup audio correction menu options
        frmMain.Mic1ToolStripMenuItem.Checked = CBool(intConfigAudio1Correction)
        frmMain.Mic2ToolStripMenuItem.Checked = CBool(intConfigAudio2Correction)
        ' The both-mics item is checked only when each value is exactly 1, and like the opto item
        ' it is never unchecked here.
        If intConfigAudio1Correction = 1 And intConfigAudio2Correction = 1 Then
            frmMain.BothMicsToolStripMenuItem.Checked = True
        End If
        booAudio1CorrectionOn = CBool(intConfigAudio1Correction)
        booAudio2CorrectionOn = CBool(intConfigAudio2Correction)
        booRTLAudio1CorrectionOn = CBool(intConfigAudio1Correction)
        booRTLAudio2CorrectionOn = CBool(intConfigAudio2Correction)

    End Sub

    ''' <summary>
    ''' Loader for the button-based interface. It reuses the same description fields and the first
    ''' 20 scope slots with different appSettings keys, so Clear_Variables reads them the same way.
    ''' It does not touch slots 21 to 36, the correction flags or the menu items, which keep
    ''' whatever an earlier LoadConfigSettings call set.
    ''' </summary>
    Public Sub LoadConfigSettings_mJALROTEC()
        ' mini JALROTEC 4 buttons
        strConfigKeypad4Description = Configuration.ConfigurationManager.AppSettings("Button 8 Description")
        strConfigKeypad3Description = Configuration.ConfigurationManager.AppSettings("Button 7 Description")
        strConfigKeypad2Description = Configuration.ConfigurationManager.AppSettings("Button 6 Description")
        strConfigKeypad1Description = Configuration.ConfigurationManager.AppSettings("Button 5 Description")
        strConfigOpto4Description = Configuration.ConfigurationManager.AppSettings("Button 4 Description")
        strConfigOpto3Description = Configuration.ConfigurationManager.AppSettings("Button 3 Description")
        strConfigOpto2Description = Configuration.ConfigurationManager.AppSettings("Button 2 Description")
        strConfigOpto1Description = Configuration.ConfigurationManager.AppSettings("Button 1 Description")

        strConfigTTLIn2Description = Configuration.ConfigurationManager.AppSettings("Opto 2 Description")
        strConfigTTLIn1Description = Configuration.ConfigurationManager.AppSettings("Opto 1 Description")
        strConfigAudIn2Description = Configuration.ConfigurationManager.AppSettings("Aud In 2 Description")
        strConfigAudIn1Description = Configuration.ConfigurationManager.AppSettings("Aud In 1 Description")
        strConfigASC4Description = Configuration.ConfigurationManager.AppSettings("TTL In 4 Description")
        strConfigASC3Description = Configuration.ConfigurationManager.AppSettings("TTL In 3 Description")
        strConfigASC2Description = Configuration.ConfigurationManager.AppSettings("TTL In 2 Description")
        strConfigASC1Description = Configuration.ConfigurationManager.AppSettings("TTL In 1 Description")
        strConfigTTLOut2Description = Configuration.ConfigurationManager.AppSettings("TTL Out 4 Description")
        strConfigTTLOut1Description = Configuration.ConfigurationManager.AppSettings("TTL Out 3 Description")
        strConfigAudOut2Description = Configuration.ConfigurationManager.AppSettings("TTL Out 2 Description")
        strConfigAudOut1Description = Configuration.ConfigurationManager.AppSettings("TTL Out 1 Description")

        ' Setup scope labels
        strScopeLineINIConfig(1) = "[Button 8 Description]"
        strScopeLineLabelConfig(1) = "Button 8"
        strScopeLineDescriptionConfig(1) = Configuration.ConfigurationManager.AppSettings("Button 8 Description")
        intScopeLineSpreadsheetColOnset(1) = 0
        strScopeLineINIConfig(2) = "[Button 7 Description]"
        strScopeLineLabelConfig(2) = "Button 7"
        strScopeLineDescriptionConfig(2) = Configuration.ConfigurationManager.AppSettings("Button 7 Description")
        intScopeLineSpreadsheetColOnset(2) = 3
        strScopeLineINIConfig(3) = "[Button 6 Description]"
        strScopeLineLabelConfig(3) = "Button 6"
        strScopeLineDescriptionConfig(3) = Configuration.ConfigurationManager.AppSettings("Button 6 Description")
        intScopeLineSpreadsheetColOnset(3) = 6
        strScopeLineINIConfig(4) = "[Button 5 Description]"
        strScopeLineLabelConfig(4) = "Button 5"
        strScopeLineDescriptionConfig(4) = Configuration.ConfigurationManager.AppSettings("Button 5 Description")
        intScopeLineSpreadsheetColOnset(4) = 9
        strScopeLineINIConfig(5) = "[Button 4 Description]"
        strScopeLineLabelConfig(5) = "Button 4"
        strScopeLineDescriptionConfig(5) = Configuration.ConfigurationManager.AppSettings("Button 4 Description")
        intScopeLineSpreadsheetColOnset(5) = 12
        strScopeLineINIConfig(6) = "[Button 3 Description]"
        strScopeLineLabelConfig(6) = "Button 3"
        strScopeLineDescriptionConfig(6) = Configuration.ConfigurationManager.AppSettings("Button 3 Description")
        intScopeLineSpreadsheetColOnset(6) = 15
        strScopeLineINIConfig(7) = "[Button 2 Description]"
        strScopeLineLabelConfig(7) = "Button 2"
        strScopeLineDescriptionConfig(7) = Configuration.ConfigurationManager.AppSettings("Button 2 Description")
        intScopeLineSpreadsheetColOnset(7) = 18
        strScopeLineINIConfig(8) = "[Button 1 Description]"
        strScopeLineLabelConfig(8) = "Button 1"
        strScopeLineDescriptionConfig(8) = Configuration.ConfigurationManager.AppSettings("Button 1 Description")
        intScopeLineSpreadsheetColOnset(8) = 21

        strScopeLineINIConfig(9) = "[Opto 2 Description]"
        strScopeLineLabelConfig(9) = "Opto 2"
        strScopeLineDescriptionConfig(9) = Configuration.ConfigurationManager.AppSettings("Opto 2 Description")
        intScopeLineSpreadsheetColOnset(9) = 24
        strScopeLineINIConfig(10) = "[Opto 1 Description]"
        strScopeLineLabelConfig(10) = "Opto 1"
        strScopeLineDescriptionConfig(10) = Configuration.ConfigurationManager.AppSettings("Opto 1 Description")
        intScopeLineSpreadsheetColOnset(10) = 27
        strScopeLineINIConfig(11) = "[Aud In 2 Description]"
        strScopeLineLabelConfig(11) = "Mic 2/APT R"
        strScopeLineDescriptionConfig(11) = Configuration.ConfigurationManager.AppSettings("Aud In 2 Description")
        intScopeLineSpreadsheetColOnset(11) = 30
        strScopeLineINIConfig(12) = "[Aud In 1 Description]"
        strScopeLineLabelConfig(12) = "Mic 1/APT L"
        strScopeLineDescriptionConfig(12) = Configuration.ConfigurationManager.AppSettings("Aud In 1 Description")
        intScopeLineSpreadsheetColOnset(12) = 33
        strScopeLineINIConfig(13) = "[TTL In 4 Description]"
        strScopeLineLabelConfig(13) = "TTL in 4"
        strScopeLineDescriptionConfig(13) = Configuration.ConfigurationManager.AppSettings("TTL In 4 Description")
        intScopeLineSpreadsheetColOnset(13) = 36
        strScopeLineINIConfig(14) = "[TTL In 3 Description]"
        strScopeLineLabelConfig(14) = "TTL in 3"
        strScopeLineDescriptionConfig(14) = Configuration.ConfigurationManager.AppSettings("TTL In 3 Description")
        intScopeLineSpreadsheetColOnset(14) = 39
        strScopeLineINIConfig(15) = "[TTL In 2 Description]"
        strScopeLineLabelConfig(15) = "TTL in 2"
        strScopeLineDescriptionConfig(15) = Configuration.ConfigurationManager.AppSettings("TTL In 2 Description")
        intScopeLineSpreadsheetColOnset(15) = 42
        strScopeLineINIConfig(16) = "[TTL In 1 Description]"
        strScopeLineLabelConfig(16) = "TTL in 1"
        strScopeLineDescriptionConfig(16) = Configuration.ConfigurationManager.AppSettings("TTL In 1 Description")
        intScopeLineSpreadsheetColOnset(16) = 45
        ' The four TTL Out slots are labelled N/A but still read their descriptions.
        strScopeLineINIConfig(17) = "[TTL Out 4 Description]"
        strScopeLineLabelConfig(17) = "N/A"
        strScopeLineDescriptionConfig(17) = Configuration.ConfigurationManager.AppSettings("TTL Out 4 Description")
        intScopeLineSpreadsheetColOnset(17) = 48
        strScopeLineINIConfig(18) = "[TTL Out 3 Description]"
        strScopeLineLabelConfig(18) = "N/A"
        strScopeLineDescriptionConfig(18) = Configuration.ConfigurationManager.AppSettings("TTL Out 3 Description")
        intScopeLineSpreadsheetColOnset(18) = 51
        strScopeLineINIConfig(19) = "[TTL Out 2 Description]"
        strScopeLineLabelConfig(19) = "N/A"
        strScopeLineDescriptionConfig(19) = Configuration.ConfigurationManager.AppSettings("TTL Out 2 Description")
        intScopeLineSpreadsheetColOnset(19) = 54
        strScopeLineINIConfig(20) = "[TTL Out 1 Description]"
        strScopeLineLabelConfig(20) = "N/A"
        strScopeLineDescriptionConfig(20) = Configuration.ConfigurationManager.AppSettings("TTL Out 1 Description")
        intScopeLineSpreadsheetColOnset(20) = 57

        '* Load the scope line names from the config file
        For intLoop As Integer = 1 To 20
            strScopeLabelDefaults(intLoop - 1) = Configuration.ConfigurationManager.AppSettings("mJALROTECScopeLine" & intLoop)
        Next

    End Sub

    ''' <summary>
    ''' Writes one key to the application's exe config file and reloads the section, so the next
    ''' AppSettings read, such as in either loader, returns the new value.
    ''' </summary>
    Public Sub SaveConfigSettings(ByVal strSetting As String, ByVal strValue As String)
        Dim config As Configuration.Configuration = Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.None)
        Dim appSettings As Configuration.AppSettingsSection = config.AppSettings

        ' Calling Remove and then Add replaces any existing value for the key.
        appSettings.Settings.Remove(strSetting)
        appSettings.Settings.Add(strSetting, strValue)
        ' Full mode writes out all settings, not only the one that changed.
        config.Save(Configuration.ConfigurationSaveMode.Full)
        ' Without this refresh, ConfigurationManager keeps returning the cached section, and the
        ' saved value would not be seen by later reads in this process.
        Configuration.ConfigurationManager.RefreshSection("appSettings")
    End Sub

    Public Sub Wait(ByVal interval As Integer)
        '    Purpose		: Waits a specified duration and yields control to Windows
        '	 Example    : Wait(1000) '1-second
        Dim sw As New Stopwatch
        sw.Start()
        ' Waits on the UI thread while pumping messages on each pass, so event handlers can run
        ' during the wait. An interval of 0 or less returns at once.
        Do While (sw.ElapsedMilliseconds < interval)
            Application.DoEvents()
        Loop
        sw.Stop()
    End Sub

    ' Reset the capture run variables and descriptions
    Public Sub Clear_Variables()
        ' Must follow LoadConfigSettings or LoadConfigSettings_mJALROTEC, because the RTL
        ' descriptions below are copied from whatever the config description fields hold at this
        ' moment.
        intTotalNoOfAnalysisLines = 0
        intRTLPCDate = 0
        intRTLARMDate = 0
        strLastCaptureDate = ""
        strLastCaptureTime = ""
        lngLastCaptureRuntime = 0
        lngLastEventsDetected = 0
        lngLastSamplesTaken = 0
        dblLastSoakRate = 0
        intRTLSTMAudioIn1 = 0
        intRTLSTMAudioIn2 = 0
        intRTLSTMAudioOut1 = 0
        intRTLSTMAudioOut2 = 0
        intRTLSTMOpto1 = 0
        intRTLSTMOpto2 = 0
        intRTLSTMOpto3 = 0
        intRTLSTMOpto4 = 0
        ' Only the DSCAR and EG file names are cleared here; the other output file names keep
        ' their values.
        strShortDSCARFilename = ""
        strDSCARFilename = ""
        strShortEGFilename = ""
        strEGFilename = ""
        strRTLKeypad4Description = strConfigKeypad4Description
        strRTLKeypad3Description = strConfigKeypad3Description
        strRTLKeypad2Description = strConfigKeypad2Description
        strRTLKeypad1Description = strConfigKeypad1Description
        strRTLOpto4Description = strConfigOpto4Description
        strRTLOpto3Description = strConfigOpto3Description
        strRTLOpto2Description = strConfigOpto2Description
        strRTLOpto1Description = strConfigOpto1Description
        strRTLTTLIn2Description = strConfigTTLIn2Description
        strRTLTTLIn1Description = strConfigTTLIn1Description
        strRTLAudIn2Description = strConfigAudIn2Description
        strRTLAudIn1Description = strConfigAudIn1Description
        strRTLASC4Description = strConfigASC4Description
        strRTLASC3Description = strConfigASC3Description
        strRTLASC2Description = strConfigASC2Description
        strRTLASC1Description = strConfigASC1Description
        strRTLTTLOut2Description = strConfigTTLOut2Description
        strRTLTTLOut1Description = strConfigTTLOut1Description
        strRTLAudOut2Description = strConfigAudOut2Description
        strRTLAudOut1Description = strConfigAudOut1Description
    End Sub

    ''' <summary>
    ''' Formats a time in microseconds as HH:MM:SS.mS, e.g. 62345000 gives 00:01:02.345.
    ''' </summary>
    Public Function ToHMSmS(ByVal lngMicroseconds As Long) As String
        ' A tick is 100 nanoseconds, so one microsecond is 10 ticks. An input above Long.MaxValue
        ' / 10 overflows in this multiplication.
        ts = TimeSpan.FromTicks(lngMicroseconds * 10)
        ' Hours come from TotalHours rather than Hours, so spans longer than a day keep counting:
        ' 90,000,000,000 microseconds gives 25:00:00.000. The "00" format pads to two digits but
        ' allows more.
        totHrs = Int(ts.TotalHours)
        H = Format(totHrs, "00")
        M = Format(ts.Minutes, "00")
        S = Format(ts.Seconds, "00")
        ' Microseconds below a whole millisecond are dropped, so 1999 gives a fraction of .001.
        mS = Format(ts.Milliseconds, "000")
        HMSmS = H & ":" & M & ":" & S & "." & mS
        Return HMSmS
    End Function

    'Declare text print class
    Public Class TextPrint
        Inherits System.Drawing.Printing.PrintDocument

        ''' <summary>
        ''' Stays Nothing until it is set through the Font property or given a 12-point Times New
        ''' Roman default in OnBeginPrint.
        ''' </summary>
        Private fntPrintFont As Font
        Private strText As String

        'Constructor 
        Public Sub New(ByVal Text As String)
            Me.strText = Text
        End Sub

        'Printing methods
        Property Text() As String
            Get
                Return strText
            End Get
            Set(ByVal Value As String)
                strText = Value
            End Set
        End Property

        Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
            ' Runs before the first page of each print job, so OnPrintPage can read Font.Height
            ' without a null check when no font was set.
            MyBase.OnBeginPrint(ev)
            If fntPrintFont Is Nothing Then
                fntPrintFont = New Font("Times New Roman", 12)
            End If
        End Sub

        Property Font() As Font
            Get
                Return fntPrintFont
            End Get
            Set(ByVal Value As Font)
                fntPrintFont = Value
            End Set
        End Property

        ''' <summary>
        ''' Prints as much of the remaining text as fits inside the margin box on one page, and asks
        ''' for another page while text is left.
        ''' </summary>
        Protected Overrides Sub OnPrintPage(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
            MyBase.OnPrintPage(ev)

            ' Static, so the position survives between the page calls of one print job. It is
            ' reset to 0 after the last page, so the next print starts from the beginning of the
            ' text.
            Static intCurrentChar As Integer
            Dim intCharsPrinted As Integer
            Dim intLinesPrinted As Integer
            Dim intNumLinesPrinted As Integer

            Dim intTotalHeight As Integer
            Dim intTotalWidth As Integer
            Dim intMarginL As Integer
            Dim intMarginT As Integer

            Dim settings As System.Drawing.Printing.PageSettings
            settings = Me.DefaultPageSettings
            ' Paper size and margins use the same units, so 850 × 1100 paper with 100 on every
            ' margin gives a box 650 wide and 900 high.
            intTotalHeight = settings.PaperSize.Height - settings.Margins.Top - settings.Margins.Bottom
            intTotalWidth = settings.PaperSize.Width - settings.Margins.Left - settings.Margins.Right
            intMarginL = settings.Margins.Left
            intMarginT = settings.Margins.Top

            settings = Nothing
            ' For landscape the box is swapped, so the 650 × 900 example becomes 900 wide and 650
            ' high. The left and top margins are still used as they are.
            If Me.DefaultPageSettings.Landscape Then
                Dim intTemp As Integer
                intTemp = intTotalHeight
                intTotalHeight = intTotalWidth
                intTotalWidth = intTemp
            End If

            '* Determine number of lines on a page
            intNumLinesPrinted = CInt(intTotalHeight / Font.Height)

            Dim rectAreaToPrint As New RectangleF(intMarginL, intMarginT, intTotalWidth, intTotalHeight)
            ' LineLimit lays out only whole lines, so a line that would be cut off at the bottom
            ' is left for the next page.
            Dim strgStringFormat As New StringFormat(StringFormatFlags.LineLimit)

            ' MeasureString gets the same width, height and format as DrawString, so the character
            ' count matches what appears on the page. intCurrentChar counts the characters already
            ' printed, and Mid starts at 1, so the page starts at intCurrentChar + 1.
            ev.Graphics.MeasureString(Mid(strText, intCurrentChar + 1), Font, New SizeF(intTotalWidth, intTotalHeight), strgStringFormat, intCharsPrinted, intLinesPrinted)

            ev.Graphics.DrawString(Mid(strText, intCurrentChar + 1), Font, Brushes.Black, rectAreaToPrint, strgStringFormat)

            intCurrentChar += intCharsPrinted

            ' Empty text fits in zero characters, so a single blank page prints and the counter
            ' stays at 0.
            If intCurrentChar < strText.Length Then
                ev.HasMorePages = True
            Else
                ev.HasMorePages = False
                intCurrentChar = 0
            End If
        End Sub

        ''' <summary>
        ''' Any value other than 0, including negative values, is returned unchanged.
        ''' </summary>
        Public Function UpgradeZeros(ByVal Input As Integer) As Integer
            '* Mid needs a start position of at least 1
            If Input = 0 Then
                Return 1
            Else
                Return Input
            End If
        End Function
    End Class
    '* End text print class

    Public Sub EnableModuleButtons()

        ' Enable modules toolbar buttons
        frmMain.DSCToolStripButton.Enabled = True
        ' Enables each module toolbar button and menu item listed here and hides the active module
        ' indicator and its separator. No code in this module disables them again.
        frmMain.EGToolStripButton.Enabled = True
        frmMain.DSCARToolStripButton.Enabled = True
        frmMain.EGPTToolStripButton.Enabled = True
        frmMain.DSREToolStripButton.Enabled = True
        frmMain.STMToolStripButton.Enabled = True

        frmMain.DigitalStimulusCaptureDSCToolStripMenuItem.Enabled = True
        frmMain.EventGenerationEGToolStripMenuItem.Enabled = True
        frmMain.DigitalStimulusCaptureAndResponseDSCARToolStripMenuItem.Enabled = True
        frmMain.EventGenerationPulseTrainEGPTToolStripMenuItem.Enabled = True
        frmMain.DigitalStimulusResponseEchoDSREToolStripMenuItem.Enabled = True
        frmMain.InputLineCheckToolStripMenuItem.Enabled = True

        frmMain.tbbOutputLineCheck.Enabled = True

        frmMain.SensorThresholdManagerToolStripMenuItem.Enabled = True

        frmMain.ActiveModuleToolStripMenuItem.Visible = False
        frmMain.ActiveModuleSeperator.Visible = False

    End Sub

End Module
