Imports C1.Win.C1FlexGrid

''' <summary>
''' The calculation jobs of the main window, driven through its wired handlers.
''' </summary>
Public Class CalculationTests

    ''' <summary>
    ''' Two granular layers (5 m and 10 m), a straight pile 0.6 m wide, depths 1 to 10 m in 9 steps.
    ''' </summary>
    Friend Shared Function WindowWithTwoLayers() As RalmeZa.frmPile
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim grid As C1FlexGrid = main.PileGrid
        ' Each layer array holds twelve values: the first three go to grid columns 1 to 3 and the
        ' other nine to columns 7 to 15, so columns 4 to 6 are never typed.
        Dim layers As Object()() = {
            New Object() {"Sand", "5", "#14886 sand", "18", "20", "0", "0", "9", "20000", "32", "0.3", "1"},
            New Object() {"Gravel", "10", "#14886 gravel", "20", "30", "0", "0", "9", "30000", "36", "0.3", "1"}}
        For r As Integer = 1 To 2
            Ui.Type(grid, r, 1, layers(r - 1)(0))
            Ui.Type(grid, r, 2, layers(r - 1)(1))
            Ui.Type(grid, r, 3, layers(r - 1)(2))
            ' The index c - 4 maps the loop's columns onto the array: column 7 takes element 3,
            ' the fourth value, and column 15 takes element 11, the last.
            For c As Integer = 7 To 15
                Ui.Type(grid, r, c, layers(r - 1)(c - 4))
            Next
        Next
        ' Equal top and bottom diameters make the pile straight, and 9 steps from 1 to 10 m give a
        ' step of (10 - 1) / 9 = 1 m, so ten depths 1, 2, ... 10 are calculated.
        main.txtDia_Top.Text = "0.6"
        main.txtDia_Bottom.Text = "0.6"
        main.txtLmin.Text = "1"
        main.txtLmax.Text = "10"
        main.txtLsteps.Text = "9"
        ' The job title and client are filled here; the file tests expect this title back after a
        ' save, a New and an open.
        ReportPrinting.ReportState.CurrentProject.JobTitle = "Test job"
        ReportPrinting.ReportState.CurrentProject.Client = "Test client"
        Return main
    End Function

    <Fact>
    Public Sub TypedLayersGetTheirBottomDepthAndAreDrawn()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim grid As C1FlexGrid = main.PileGrid
        Ui.Type(grid, 1, 1, "Top")
        Ui.Type(grid, 1, 2, "2")
        Ui.Type(grid, 1, 3, "sandy_ground")
        ' Row 2 is the new row: typing in it adds a row.
        Ui.Type(grid, 2, 1, "Bottom")
        ' The new row shows the prompt text in column 6 as soon as its name is typed, before any
        ' thickness.
        Assert.Equal("ENTER VALUE", grid.Rows(2)(6))
        Ui.Type(grid, 2, 2, "3")
        Ui.Type(grid, 2, 3, "sandy_ground")
        ' Column 5 holds the running bottom depth: 2 for the first layer, then 2 + 3 = 5 for the
        ' second.
        Assert.Equal(2.0, Val(grid.Rows(1)(5)))
        Assert.Equal(5.0, Val(grid.Rows(2)(5)))
        ' The schematic fills the layers below the 40 px of ground.
        Dim picture As New Bitmap(main.PictureBox.Width, main.PictureBox.Height)
        main.PictureBox.DrawToBitmap(picture, New Rectangle(Point.Empty, picture.Size))
        ' The pixel at (5, 100) lies below the ground strip, inside the drawn layers; red above
        ' 200 and blue below 150 is expected there, and the colour goes into the failure message.
        Dim layerColour As Color = picture.GetPixel(5, 100)
        Assert.True(layerColour.R > 200 AndAlso layerColour.B < 150, layerColour.ToString)
        ' Supprimer removes the selected row after the question.
        grid.Row = 1
        Ui.WithDialogs(Sub() main.Button1.PerformClick(), Ui.Press("Yes"))
        Assert.Equal("Bottom", grid.Rows(1)(1))
        main.Hide()
    End Sub

    <Fact>
    Public Sub PileInputsFollowMaterialAndOptions()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        ' The expected Es texts are formed with CStr of a Single literal, so the comparison
        ' follows the current culture's number format.
        main.cmbMaterial.SelectedIndex = 1
        Assert.Equal("9.5", main.txtShaftUnitWeight.Text)
        Assert.Equal(CStr(10000000.0F), main.txtShaftEs.Text)
        Assert.Equal(1, main.cmbShaftInstallType.SelectedIndex)
        Assert.False(main.cmbShaftInstallType.Enabled)
        main.cmbMaterial.SelectedIndex = 2
        Assert.Equal(CStr(200000000.0F), main.txtShaftEs.Text)
        ' Going back to index 0 gives Es 25000000 and enables the installation type again, which
        ' material index 1 had fixed at index 1.
        main.cmbMaterial.SelectedIndex = 0
        Assert.Equal(CStr(25000000.0F), main.txtShaftEs.Text)
        Assert.True(main.cmbShaftInstallType.Enabled)
        ' Each check box enables its own input: the bell ratio, the ground water level and txtt.
        main.chkBell.Checked = True
        Assert.True(main.txtBellRatio.Enabled)
        main.chkGWT.Checked = True
        Assert.True(main.txtGWT.Enabled)
        main.chkIsPipe.Checked = True
        Assert.True(main.txtt.Enabled)
        main.PileComboBox.SelectedIndex = 1
        Assert.True(main.PileSelector.Enabled)
        main.PileComboBox.SelectedIndex = 0
        Assert.False(main.PileSelector.Enabled)
        Assert.False(main.TypeSelector.Enabled)
        main.Hide()
    End Sub

    <Fact>
    Public Sub KSolPanelWritesIntoThePileRowAndReadsItBack()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim grid As C1FlexGrid = main.PileGrid
        ' Both rows get the same values in columns 15, 26 and 25; only column 3 differs, Pile in
        ' row 1 and Clay in row 2, and the panel shown depends on which row is selected.
        For Each r As Integer In {1, 2}
            Ui.Type(grid, r, 1, "Layer " & r)
            Ui.Type(grid, r, 15, "1")
            Ui.Type(grid, r, 26, "30")
            Ui.Type(grid, r, 25, "1")
        Next
        Ui.Type(grid, 1, 3, "Pile")
        Ui.Type(grid, 2, 3, "Clay")
        main.cmbShaftInstallType.SelectedIndex = 1
        ' Moving to row 2 first makes the move to row 1 a change of row.
        grid.Row = 2
        grid.Row = 1
        Assert.True(main.GroupBox1.Visible)
        Assert.False(main.PileGroup.Visible)
        ' Edits in the panel go straight into row 1: the name into column 20, the PileSelector
        ' index into column 28 and the TypeSelector index into column 30.
        main.PileNameBox.Text = "12"
        main.PileSelector.SelectedIndex = 2
        main.TypeSelector.SelectedIndex = 3
        Assert.Equal("12", grid.Rows(1)(20))
        Assert.Equal(2, CInt(grid.Rows(1)(28)))
        Assert.Equal(3, CInt(grid.Rows(1)(30)))
        Assert.Equal("7", grid.Rows(1)(31))
        Assert.StartsWith("Allowable stress = ", main.CountLabel.Text)
        ' Row 2 shows PileGroup instead; the edits that follow act on row 2 and must not reach row
        ' 1.
        grid.Row = 2
        Assert.True(main.PileGroup.Visible)
        Assert.StartsWith("Area = ", main.InfoLabel.Text)
        main.PileNameBox.Text = ""
        main.PileSelector.SelectedIndex = 1
        ' The pile row's own level and value, as a file holds them: selecting the row keeps and shows them.
        grid.Rows(1)(31) = "6.5"
        grid.Rows(1)(22) = "2.2"
        grid.Row = 1
        Assert.Equal("12", main.PileNameBox.Text)
        Assert.Equal(2, main.PileSelector.SelectedIndex)
        Assert.Equal(3, main.TypeSelector.SelectedIndex)
        Assert.Equal(65, main.LevelTrackBar.Value)
        Assert.Equal("6.5", grid.Rows(1)(31))
        Assert.Equal("2.2", main.PileValueBox.Text)
        main.Hide()
    End Sub

    <Fact>
    Public Sub CalculateShowsTablesChartsAndAlarmZones()
        Dim main As RalmeZa.frmPile = WindowWithTwoLayers()
        ' Two capacity limits and one settlement limit are set; the results are expected to show
        ' two alarm zones on the capacity chart and one on the settlement chart.
        main.txtMaximumStructuralCapacity.Text = "900"
        main.txtMinimumCapacity.Text = "300"
        main.txtMaximumSettlement.Text = "25"
        Dim bearingRows, settlementRows, pileSeries, zonesPall, zonesSettl As Integer
        Dim lastDepth, lastSelfWeight As Object
        ' The results window is read and closed inside the dialog handler; the values go into
        ' locals because the asserts run after the click returns.
        Ui.WithDialogs(Sub() main.ToolStripButton5.PerformClick(),
                       Sub(f As Form)
                           Dim results As RalmeZa.frmResults = CType(f, RalmeZa.frmResults)
                           bearingRows = results.dgBearing.Rows.Count
                           settlementRows = results.dgSettl.Rows.Count
                           lastDepth = results.dgBearing.Rows(bearingRows - 1)("#15102")
                           lastSelfWeight = results.dgBearing.Rows(bearingRows - 1)("#15116")
                           pileSeries = results.chPile.ChartGroups(0).ChartData.SeriesList.Count
                           zonesPall = results.chPall.ChartArea.PlotArea.AlarmZones.Count
                           zonesSettl = results.chSettl.ChartArea.PlotArea.AlarmZones.Count
                           f.Close()
                       End Sub)
        ' One row per depth step from 1 to 10 m, below the header rows.
        Assert.Equal(1 + 10, bearingRows)
        ' The settlement table has one more header row than the bearing table, so the same ten
        ' depths give 12 rows.
        Assert.Equal(2 + 10, settlementRows)
        Assert.Equal(10.0, CDbl(lastDepth))
        ' Self weight at 10 m: pi/4 x 0.6^2 x 10 m x 25 kN/m3.
        Assert.Equal(70.69, CDbl(lastSelfWeight), 2)
        Assert.Equal(3, pileSeries)
        Assert.Equal(2, zonesPall)
        Assert.Equal(1, zonesSettl)
        main.Hide()
    End Sub

    <Fact>
    Public Sub CalculateSkipsALayerWithoutThickness()
        Dim main As RalmeZa.frmPile = WindowWithTwoLayers()
        Dim grid As C1FlexGrid = main.PileGrid
        ' The middle layer's thickness is not a number; the third layer follows it at 5 to 15 m.
        Ui.Type(grid, 2, 2, "abc")
        ' Row 3 copies the cells of row 2 as read back from the grid, so it holds the gravel
        ' values, except its thickness, which is 10 instead of abc.
        For Each c As Integer In {1, 2, 3, 7, 8, 9, 10, 11, 12, 13, 14, 15}
            Ui.Type(grid, 3, c, If(c = 2, "10", CStr(grid.Rows(2)(c))))
        Next
        Dim bearingRows As Integer
        Ui.WithDialogs(Sub() main.ToolStripButton5.PerformClick(),
                       Sub(f As Form)
                           bearingRows = CType(f, RalmeZa.frmResults).dgBearing.Rows.Count
                           f.Close()
                       End Sub)
        ' The depth range is unchanged, so the bearing table still has ten rows, and only the two
        ' layers with a numeric thickness reach the report rows.
        Assert.Equal(1 + 10, bearingRows)
        Assert.Equal(2, ReportPrinting.ReportState.ReportRows.Count)
        main.Hide()
    End Sub

    <Fact>
    Public Sub CalculateWithEqualStartAndEndGivesThatOneDepth()
        Dim main As RalmeZa.frmPile = WindowWithTwoLayers()
        ' With start and end both 5 m, the nine steps collapse to one depth, so the table has its
        ' header and a single data row.
        main.txtLmin.Text = "5"
        main.txtLmax.Text = "5"
        Dim bearingRows As Integer
        Dim depth As Object
        Ui.WithDialogs(Sub() main.ToolStripButton5.PerformClick(),
                       Sub(f As Form)
                           Dim results As RalmeZa.frmResults = CType(f, RalmeZa.frmResults)
                           bearingRows = results.dgBearing.Rows.Count
                           depth = results.dgBearing.Rows(1)("#15102")
                           f.Close()
                       End Sub)
        Assert.Equal(1 + 1, bearingRows)
        Assert.Equal(5.0, CDbl(depth))
        main.Hide()
    End Sub

    <Fact>
    Public Sub ParameterChartsPlotEachStep()
        Dim main As RalmeZa.frmPile = WindowWithTwoLayers()
        Dim points As New List(Of Integer)
        ' Each of the four parameter charts gives the Y count of its first series, one point per
        ' depth from 1 to 10 m.
        Ui.WithDialogs(Sub() main.ToolStripButton6.PerformClick(),
                       Sub(f As Form)
                           Dim charts As RalmeZa.frmOtherParams = CType(f, RalmeZa.frmOtherParams)
                           For Each chart In {charts.chNq, charts.chNc, charts.chCa, charts.chKsTanFI}
                               points.Add(chart.ChartGroups(0).ChartData(0).Y.Count)
                           Next
                           f.Close()
                       End Sub)
        Assert.Equal({10, 10, 10, 10}, points.ToArray())
        main.Hide()
    End Sub

    <Fact>
    Public Sub NewClearsOnYesOrNoAndKeepsAllOnCancel()
        Dim main As RalmeZa.frmPile = WindowWithTwoLayers()
        Ui.WithDialogs(Sub() main.NinthMenuItem.PerformClick(), Ui.Press("Cancel"))
        Assert.Equal("0.6", main.txtDia_Bottom.Text)
        Assert.Equal("Sand", main.PileGrid.Rows(1)(1))
        ' Yes clears the diameters, the grid and the job title, and sets txtFSb back to 3.
        Ui.WithDialogs(Sub() main.NinthMenuItem.PerformClick(), Ui.Press("Yes"))
        Assert.Equal("", main.txtDia_Bottom.Text)
        Assert.Equal("3", main.txtFSb.Text)
        Assert.Null(main.PileGrid.Rows(1)(1))
        Assert.Equal("", ReportPrinting.ReportState.CurrentProject.JobTitle)
        main.Hide()
    End Sub
End Class
