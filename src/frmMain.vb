<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BBTKEliteExtensionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a separate control from DigitalStimulusCaptureDSCToolStripMenuItem. The trailing 1
    ''' only keeps the names unique, so a handler must name the exact item it serves. The same
    ''' applies to EventGenerationPulseTrainEGPTToolStripMenuItem1,
    ''' DigitalStimulusResponseEchoDSREToolStripMenuItem1 and MBBTKToolStripMenuItem1.
    ''' </summary>
    Friend WithEvents DigitalStimulusCaptureDSCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyRawTTLeDataToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyRawTTLeSpreadsheetToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportRawTTLeDataToTABFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyCombinedRawDataToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtSourceRawData As System.Windows.Forms.TextBox
    Friend WithEvents EventGenerationPulseTrainEGPTToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EliteDigitalStimulusCaptureAndResponseDSCARToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliteEventGenerationEGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DigitalStimulusResponseEchoDSREToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdDebug As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CurrentOperatingModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BBTKV2EntryProToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BBTKV2EliteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MBBTKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimestampToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MBBTKToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TEMToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EventMarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EMToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EliteExtensionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliteInputLineCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliteOutputLineCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BBTKV2EntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportAllRawDataToTXTFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents AutomaticallySetOptoThresholdsASOTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckSerialSpeedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrVCOMLatencyCheck As System.Windows.Forms.Timer
    Friend WithEvents TestVisualStimulusRTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these Private instance fields. Strings start as Nothing. VB's &amp;
    ''' and = operators treat Nothing as "", but calling .Length or .Substring on it throws
    ''' NullReferenceException. Strings are immutable, so each append to strBuffer builds a new
    ''' string holding the whole text so far.
    ''' </summary>
    Dim strBuffer As String
    Dim intBytesReceived As Integer
    Dim strHTML As String
    ''' <summary>
    ''' In VB.NET every name in a Dim list takes the trailing As type, so all three are Integer, not
    ''' Object, and each starts at 0. Integer arithmetic is overflow-checked by default, so a
    ''' counter incremented past 2,147,483,647 throws OverflowException instead of wrapping to a
    ''' negative value.
    ''' </summary>
    Dim intPCServerVersion, intARMServerVersion, intUpdateServerWaitCount As Integer
    Dim strUpdateMessage As String
    Dim intUpdateCount As Integer
    ''' <summary>
    ''' Both are String under the Dim list rule and start as Nothing.
    ''' </summary>
    Dim strServerUpdateURL, strServerPushMessage As String
    ''' <summary>
    ''' All four are Integer under the Dim list rule. Converting a Double into one with CInt, or
    ''' implicitly, rounds half to even. For example, 1025 / 2 = 512.5 becomes 512 and 1027 / 2 =
    ''' 513.5 becomes 514. Integer division with \ truncates instead, giving 512 and 513.
    ''' </summary>
    Dim intScreenWidth, intLabelWidth, intStatusTextWidth, intProgressBarWidth As Integer

End Class
