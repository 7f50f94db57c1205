<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this field and the ones below are declared WithEvents, any handler in the class
    ''' whose Handles clause names one of them is attached to whatever object the field holds at the
    ''' time. Assigning a different item to the field moves those handlers to the new item, and
    ''' setting it to Nothing detaches them.
    ''' </summary>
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
    ''' <summary>
    ''' Friend makes this text box reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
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
    ''' <summary>
    ''' This is a ToolStripButton, not a menu item, so a Click handler must name this field itself.
    ''' A handler written for a menu item with a similar name does not fire for it.
    ''' </summary>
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
    ''' <summary>
    ''' As a System.Windows.Forms.Timer, its Tick event is raised on the form's UI thread and only
    ''' while Enabled is True. A Tick handler can therefore touch the form's controls directly, but
    ''' the window stops responding until the handler returns.
    ''' </summary>
    Friend WithEvents tmrVCOMLatencyCheck As System.Windows.Forms.Timer
    Friend WithEvents TestVisualStimulusRTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Each String starts as Nothing and
    ''' each Integer as 0 until some member of the class assigns it.
    ''' </summary>
    Dim strBuffer As String
    Dim intBytesReceived As Integer
    Dim strHTML As String
    ''' <summary>
    ''' One Dim with a trailing As clause gives every name in the list that type, so all three are
    ''' Integer and start at 0.
    ''' </summary>
    Dim intPCServerVersion, intARMServerVersion, intUpdateServerWaitCount As Integer
    Dim strUpdateMessage As String
    Dim intUpdateCount As Integer
    ''' <summary>
    ''' Both names are String and start as Nothing. Calling an instance member such as Length on
    ''' either before it is assigned throws NullReferenceException, while concatenating it treats it
    ''' as an empty string.
    ''' </summary>
    Dim strServerUpdateURL, strServerPushMessage As String
    ''' <summary>
    ''' All four widths start at 0. Integer division with the \ operator by one of them while it is
    ''' still 0 raises DivideByZeroException.
    ''' </summary>
    Dim intScreenWidth, intLabelWidth, intStatusTextWidth, intProgressBarWidth As Integer

End Class
