Imports GarmeNia.My

''' <summary>The running program, shared by every test: all tests run in one collection on one thread.</summary>
Module Program

    ''' <summary>The default-instance main window, loaded once, with the timers that would open a dialog stopped.</summary>
    Function MainForm() As frmMain
        Dim frm As frmMain = MyProject.Forms.frmMain
        If Not frm.Visible Then
            frm.Show()
            frm.tmrSTM.Enabled = False
            frm.tmrStartup.Enabled = False
        End If
        Return frm
    End Function

    Function RawData() As frmRawData
        Return MyProject.Forms.frmRawData
    End Function

    Function Analysis() As frmAnalysis
        Return MyProject.Forms.frmAnalysis
    End Function

    Function Scope() As frmScopeNEW
        Return MyProject.Forms.frmScopeNEW
    End Function

    Function Notes() As frmNotes
        Return MyProject.Forms.frmNotes
    End Function


    ''' <summary>Writes a capture in the .rtl layout of shared/PROJECT.md and returns its path.</summary>
    Function WriteRtl(ByVal strMode As String, ByVal strSoakRate As String, ByVal strNotes As String, ByVal ParamArray strData() As String) As String
        Dim strLines As New List(Of String) From {"[PC Software Version]", "20240102", "[" & strMode & " ARM Firmware Version]", "20160301",
            "[Capture Date]", "15/12/2026", "[Capture Time]", "10:00:00", "[Capture Duration (Secs)]", "3", "[Changes]", "4",
            "[Samples]", "3000", "[Soak Rate]", strSoakRate}
        For Each strName As String In {"Audio In 1", "Audio In 2", "Audio Out 1", "Audio Out 2", "Opto 1", "Opto 2", "Opto 3", "Opto 4"}
            strLines.AddRange({"[" & strName & " Threshold]", "7"})
        Next
        For intOpto As Integer = 1 To 4
            strLines.AddRange({"[Opto " & intOpto & " Refreshes Blocked]", "True"})
        Next
        For intLine As Integer = 1 To 20
            strLines.AddRange({"[Line" & intLine & "Description]", "Description " & intLine})
        Next
        strLines.AddRange({"[Notes]", strNotes, "[Data]"})
        strLines.AddRange(strData)
        Dim strPath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtl")
        File.WriteAllLines(strPath, strLines)
        Return strPath
    End Function

    ''' <summary>What OpenRTLFile does once the dialog has given it a file.</summary>
    Sub OpenRtl(ByVal strPath As String)
        MainForm()
        strRTLFilename = strPath
        Clear_Variables()
        RawData.Load_Raw_Data_From_File()
        Analysis.Analyze()
        Analysis.OptoCorrection()
        Scope.ScopePlot()
    End Sub

    ''' <summary>Sets the main data lines directly, as the loader would.</summary>
    Sub SetRawData(ByVal ParamArray strLines() As String)
        intLineCounter = strLines.Length
        intLineCounterTTLe = 0
        strLines.CopyTo(strRawData, 1)
    End Sub

End Module

<CollectionDefinition("GarmeNia", DisableParallelization:=True)>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramWindows)
End Class

''' <summary>
''' Disposes the windows on the test thread after the last test: left to the finalizers, Mono's
''' double buffers fail once X is gone and the test run ends in an error.
''' </summary>
Public Class ProgramWindows
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        MyProject.Forms.frmMain.Dispose()
    End Sub
End Class
