''' <summary>
''' Drives the main window's menu items and shared module routines, and checks the global state they
''' leave behind. That state covers the smoothing port string built from the mic and opto items, the
''' all-optos and both-mics items kept in step with the single ones, and the update check started by
''' the menu and the startup timer. It also covers section lookup in a cached settings file and the
''' progress bar's bands of five. Every test shares one main window, so timer intervals and the bar
''' value are set back before a test ends.
''' </summary>
<Collection("GarmeNia")>
Public Class MenuAndModuleTests

    <Fact>
    Public Sub CheckSmoothing_SendsMic1Mic2Opto4To1ThenParityBits()
        Dim frm As frmMain = MainForm()
        Dim items() As ToolStripMenuItem = {frm.Mic1ToolStripMenuItem, frm.Mic2ToolStripMenuItem, frm.BlockOpto4ToolStripMenuItem,
                                            frm.BlockOpto3ToolStripMenuItem, frm.BlockOpto2ToolStripMenuItem, frm.BlockOpto1ToolStripMenuItem}
        For Each strChecks As String In {"101010", "000000", "011111"}
            For intItem As Integer = 0 To 5
                items(intItem).Checked = (strChecks(intItem) = "1"c)
            Next
            frm.CheckSmoothing()
            ' For "101010" the expected value is "10101011": one character per item in the array's
            ' order, Mic1 first and Opto1 last, followed by two 1s.
            Assert.Equal(strChecks & "11", strSmoothingCorrectionPortValue)
        Next
    End Sub

    <Fact>
    Public Sub AllOptosAndBothMics_FollowTheSingleItems()
        Dim frm As frmMain = MainForm()
        Dim optos() As ToolStripMenuItem = {frm.BlockOpto1ToolStripMenuItem, frm.BlockOpto2ToolStripMenuItem, frm.BlockOpto3ToolStripMenuItem, frm.BlockOpto4ToolStripMenuItem}
        For Each item As ToolStripMenuItem In optos
            item.Checked = False
        Next
        frm.RefreshesBlockedOnAllOptosToolStripMenuItem.Checked = False
        For Each item As ToolStripMenuItem In optos
            Assert.False(frm.RefreshesBlockedOnAllOptosToolStripMenuItem.Checked)
            ' Clicking an unchecked opto checks it, so the all-optos item stays unchecked until
            ' the fourth click.
            item.PerformClick()
        Next
        Assert.True(frm.RefreshesBlockedOnAllOptosToolStripMenuItem.Checked)
        Assert.True(booOpto4CorrectionOn)
        ' Unchecking one opto also unchecks the all-optos item and clears that opto's correction
        ' flag.
        frm.BlockOpto2ToolStripMenuItem.PerformClick()
        Assert.False(frm.RefreshesBlockedOnAllOptosToolStripMenuItem.Checked)
        Assert.False(booOpto2CorrectionOn)
        frm.RefreshesBlockedOnAllOptosToolStripMenuItem.PerformClick()
        Assert.True(optos.All(Function(item) item.Checked))
        frm.RefreshesBlockedOnAllOptosToolStripMenuItem.PerformClick()
        Assert.False(optos.Any(Function(item) item.Checked))
        Assert.Equal("00000011", strSmoothingCorrectionPortValue)

        frm.Mic1ToolStripMenuItem.Checked = False
        frm.Mic2ToolStripMenuItem.Checked = False
        frm.BothMicsToolStripMenuItem.Checked = False
        booAudio1CorrectionOn = False
        booAudio2CorrectionOn = False
        ' Both mics becomes checked only once Mic1 and Mic2 are both checked.
        frm.Mic1ToolStripMenuItem.PerformClick()
        Assert.False(frm.BothMicsToolStripMenuItem.Checked)
        frm.Mic2ToolStripMenuItem.PerformClick()
        Assert.True(frm.BothMicsToolStripMenuItem.Checked)
        frm.BothMicsToolStripMenuItem.PerformClick()
        Assert.False(frm.Mic1ToolStripMenuItem.Checked Or frm.Mic2ToolStripMenuItem.Checked)
        Assert.Equal("00000011", strSmoothingCorrectionPortValue)
    End Sub

    <Fact>
    Public Sub UpdateCheck_StartsFromTheMenuAndTheStartTimerAndAddsNothingWhileWaiting()
        Dim frm As frmMain = MainForm()
        frm.CheckForUpdatesToolStripMenuItem.PerformClick()
        Assert.True(frm.tmrUpdateCheck.Enabled)

        ' The startup check's ticks, which open no dialog before the timeout at 16 waiting ticks.
        frm.tmrUpdateCheck.Interval = 20
        frm.tmrStartup.Interval = 1
        frm.tmrStartup.Enabled = True
        Try
            Wait(150)
        Finally
            frm.tmrUpdateCheck.Enabled = False
            frm.tmrUpdateCheck.Interval = 2000
            frm.tmrStartup.Interval = 60000
        End Try
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Both fields are private and are read by reflection. A count from 2 to 15 shows that
        ' waiting ticks ran without reaching the timeout, and the message must still be empty.
        Assert.InRange(CInt(GetType(frmMain).GetField("intUpdateServerWaitCount", flags).GetValue(frm)), 2, 15)
        Assert.Equal("", GetType(frmMain).GetField("strUpdateMessage", flags).GetValue(frm))
    End Sub

    <Fact>
    Public Sub FileSectionData_FindsTheLineAfterASectionOfTheCachedFile()
        Dim strPath As String = Path.GetTempFileName()
        File.WriteAllLines(strPath, {"[Port]", "COM3", "[Baud]", "19200", "[Last]"})
        ReadSettingsFile(strPath)
        ' The count is one more than the five lines written.
        Assert.Equal(6, intFileLineCount)

        FileSectionData("[Baud]")
        Assert.Equal("19200", strFileData)
        ' A name that differs only in case finds nothing and gives an empty string. A section on
        ' the last line, with no line after it, gives Nothing.
        FileSectionData("[port]")
        Assert.Equal("", strFileData)
        FileSectionData("[Last]")
        Assert.Null(strFileData)
    End Sub

    <Fact>
    Public Sub MainProgressBar_ShowsBandsOfFiveAndSkipsRepeatsAndZeroes()
        Dim bar = MainForm().prgProgressBar
        MainProgressBar(37, 200)
        ' 37 of 200 is 18.5 percent and shows as 20, and 1 of 100 shows as 5, so in both cases the
        ' bar moves up to the next multiple of five.
        Assert.Equal(20, bar.Value)
        MainProgressBar(1, 100)
        Assert.Equal(5, bar.Value)
        bar.Value = 50
        ' The bar is set to 50 by hand so the next calls reveal whether they write. 1 of 100
        ' repeats the last band of 5, and a zero count or zero total writes nothing, so the bar
        ' stays at 50.
        MainProgressBar(1, 100)
        MainProgressBar(0, 100)
        MainProgressBar(5, 0)
        Assert.Equal(50, bar.Value)
        MainProgressBar(100, 100)
        Assert.Equal(100, bar.Value)
        ' Later tests share this bar, so it is put back to 0.
        bar.Value = 0
    End Sub

End Class
