''' <summary>
''' Checks that starting the main form loads the saved settings, leaves the connection closed and
''' attaches four child windows to it.
''' </summary>
<Collection("GarmeNia")>
Public Class StartTests

    <Fact>
    Public Sub Start_ReadsSettingsAndOpensTheFourChildWindows()
        Dim frm As frmMain = MainForm()

        Assert.Equal("BBTKv2PRO", strJALROTECMode)
        Assert.Equal("COM8", strCOMPort)
        Assert.Equal("Sounder 1", strScopeLineLabelConfig(20))
        Assert.Equal("Ready", frm.lblStatusBarText.Text)
        Assert.False(booCOMPortOrJALROTECConnected)
        For Each frmChild As Form In {RawData, Analysis, Scope, Notes}
            Assert.Same(frm, frmChild.MdiParent)
        Next
        ' The first Analysis column header is built from the first line label.
        Assert.Equal("Keypad 4 On (mS)", Analysis.sprLineByLine.ColumnHeader.Cells(0, 0).Text)
    End Sub

End Class
