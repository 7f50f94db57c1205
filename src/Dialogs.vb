' The dialogs and module windows that frmMain opens. Their contents are not part of this program's
' first commit, so each is a plain window titled after the menu item or button that opens it.

''' <summary>A module window: DisableModuleButtons locks the module buttons while it is open, so it unlocks them when it closes.</summary>
Public Class frmModuleWindow
    Inherits Form

    ''' <summary>
    ''' Every window derived from this class, such as frmDSC and frmRKACalibration, gets this
    ''' behaviour; windows that inherit Form directly leave the module buttons as they are when they
    ''' close.
    ''' </summary>
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' The base call raises FormClosed first, so any handler of that event runs while the
        ' module buttons are still locked.
        MyBase.OnFormClosed(e)
        EnableModuleButtons()
    End Sub

End Class

''' <summary>
''' Inherits Form, not frmModuleWindow, so closing it does not unlock the module buttons.
''' </summary>
Public Class frmSensorSensitivityManager
    Inherits Form

    Public Sub New()
        Text = "Sensor Sensitivity Manager (SSM)"
    End Sub

End Class

Public Class frmInputLineCheck
    Inherits Form

    Public Sub New()
        Text = "Input Line Check"
    End Sub

End Class

Public Class frmOutputLineCheck
    Inherits Form

    Public Sub New()
        Text = "Output Line Check"
    End Sub

End Class

Public Class frmInputLineCheckTTLe
    Inherits Form

    Public Sub New()
        Text = "Elite Input Line Check"
    End Sub

End Class

Public Class frmOutputLineCheckTTLe
    Inherits Form

    Public Sub New()
        Text = "Elite Output Line Check"
    End Sub

End Class

Public Class frmSensorCheck
    Inherits Form

    Public Sub New()
        Text = "Sensor Check Utility"
    End Sub

End Class

Public Class frmAutoAdjustOptos
    Inherits Form

    Public Sub New()
        Text = "Automatically Adjust Opto Sensitivity"
    End Sub

End Class

Public Class frmOptions
    Inherits Form

    Public Sub New()
        Text = "Startup Options"
    End Sub

End Class

Public Class frmAbout
    Inherits Form

    Public Sub New()
        Text = "About Software"
    End Sub

End Class

Public Class frmDebug
    Inherits Form

    Public Sub New()
        Text = "DEBUG"
    End Sub

End Class

Public Class frmProof
    Inherits Form

    Public Sub New()
        Text = "Self-Certify With The Proof Repository"
    End Sub

End Class

Public Class frmSummaryReport
    Inherits Form

    Public Sub New()
        ' frmMain opens this modally with ShowDialog, from both the SummaryReport button and the
        ' Summary Report menu item.
        Text = "Summary Report"
    End Sub

End Class

Public Class frmLineLabels
    Inherits Form

    Public Sub New()
        ' Opened modally by the ToolStripLabel click in frmMain.
        Text = "Label Input/Output Lines"
    End Sub

End Class

Public Class frmTestKeyRT
    Inherits Form

    Public Sub New()
        Text = "Test Visual Stimulus RT"
    End Sub

End Class

Public Class frmGraph
    Inherits Form

    Public Sub New()
        Text = "DEBUG"
    End Sub

End Class

''' <summary>
''' DisableModuleButtons("DSC") focuses this window through the default instance frmDSC and enables
''' only the DSC button and menu item.
''' </summary>
Public Class frmDSC
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Digital Stimulus Capture (DSC)"
    End Sub

End Class

Public Class frmDSCTTLe
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Elite Digital Stimulus Capture (DSC)"
    End Sub

End Class

Public Class frmMBBTK
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Timestamp & Event Mark"
    End Sub

End Class

Public Class frmEventMark
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Event Mark"
    End Sub

End Class

Public Class frmEG
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Event Generation (EG)"
    End Sub

End Class

Public Class frmEGTTLe
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Elite Event Generation (EG)"
    End Sub

End Class

Public Class frmDSCAR
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Digital Stimulus Capture And Response (DSCAR)"
    End Sub

End Class

Public Class frmDSCARTTLe
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Elite Digital Stimulus Capture And Response (DSCAR)"
    End Sub

End Class

Public Class frmEGPluseTrain
    Inherits frmModuleWindow

    Public Sub New()
        ' DisableModuleButtons("EGPT") focuses the default instance of this class,
        ' frmEGPluseTrain.
        Text = "Event Generation Pulse Train (EGPT)"
    End Sub

End Class

Public Class frmEGPluseTrainTTLe
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Elite Event Generation Pulse Train (EGPT)"
    End Sub

End Class

Public Class frmDSResponseEcho
    Inherits frmModuleWindow

    Public Sub New()
        ' DisableModuleButtons("DSRE") focuses the default instance of this class, not
        ' frmDSResponseEchoTTLe.
        Text = "Digital Stimulus Response Echo (DSRE)"
    End Sub

End Class

Public Class frmDSResponseEchoTTLe
    Inherits frmModuleWindow

    Public Sub New()
        Text = "Elite Digital Stimulus Response Echo (DSRE)"
    End Sub

End Class

Public Class frmRKACalibration
    Inherits frmModuleWindow

    ''' <summary>
    ''' For "RKA", DisableModuleButtons focuses this window and enables no module button, so every
    ''' module button stays locked until this window closes and OnFormClosed unlocks them.
    ''' </summary>
    Public Sub New()
        Text = "Robotic Key Actuator Calibration"
    End Sub

End Class
