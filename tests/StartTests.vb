''' <summary>
''' Starts the program through its own start path, then checks the shown main window, report state
''' and trial-mode status label.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheStartOpensTheMainWindowInTrialMode()
        Dim main As RalmeZa.frmPile = Ui.StartProgram()
        Assert.True(main.Visible)
        Assert.True(ReportPrinting.ReportState.IsInitialized)
        ' Trial mode shows as a dark red command-window status label.
        Assert.Equal(Color.DarkRed, main.StatusTimeLabel.ForeColor)
        Assert.StartsWith("Software command window: ", main.StatusTimeLabel.Text)
        main.Hide()
    End Sub
End Class
