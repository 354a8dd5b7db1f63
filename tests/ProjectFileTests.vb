Imports System.Drawing.Printing

''' <summary>
''' Project files, exports and printing.
''' </summary>
Public Class ProjectFileTests

    <Fact>
    Public Sub PrintDrawsTheReportPageInAPreview()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim page As Bitmap
        ' A logo to draw in the footer (without one the page reports the missing file).
        Dim logo As String = IO.Path.GetTempFileName()
        Call New Bitmap(8, 8).Save(logo, Imaging.ImageFormat.Png)
        ReportPrinting.ReportState.LogoPath = logo
        ' The preview's document is printed again through a PreviewPrintController, so the first
        ' page comes back as an image instead of going to a printer.
        Ui.WithDialogs(Sub() main.FifthMenuItem2.PerformClick(),
                       Sub(f As Form)
                           Dim document As PrintDocument = CType(f, PrintPreviewDialog).Document
                           Dim preview As New PreviewPrintController
                           document.PrintController = preview
                           document.Print()
                           ' The page image is copied into a Bitmap so that GetPixel can be used
                           ' on it after the dialog closes.
                           page = New Bitmap(preview.GetPreviewPageInfo()(0).Image)
                           f.Close()
                       End Sub)
        ' The title is written in blue at the top left, the header box in grey below it.
        Dim blue As Integer = 0
        ' Only the top left area, at most 300 by 80 pixels, is scanned; a pixel counts as blue
        ' with blue above 150 and red and green below 100, and more than 50 must be found.
        For x As Integer = 0 To Math.Min(page.Width, 300) - 1
            For y As Integer = 0 To Math.Min(page.Height, 80) - 1
                Dim c As Color = page.GetPixel(x, y)
                If c.B > 150 AndAlso c.R < 100 AndAlso c.G < 100 Then blue += 1
            Next
        Next
        Assert.True(blue > 50, "blue pixels: " & blue)
        main.Hide()
    End Sub
    ''' <summary>
    ''' Each call creates a new empty folder under the temp path, named with a Guid in N format (32
    ''' hex digits, no hyphens), so tests never share files.
    ''' </summary>
    Friend Shared Function TempFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ralmeza-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' The soil layers as text: columns 1 to 15 of each data row.
    ''' </summary>
    Private Shared Function Layers(ByVal main As RalmeZa.frmPile) As String
        Dim text As String = ""
        For r As Integer = 1 To main.PileGrid.Rows.Count - 1
            ' Rows with nothing in column 1, such as the empty new row, are left out.
            If main.PileGrid.Rows(r)(1) Is Nothing Then Continue For
            For c As Integer = 1 To 15
                ' Convert.ToString turns an empty cell into an empty string, so every row gives 15
                ' values each followed by a comma, then a bar: a row with only A and 1 gives A,1,
                ' then thirteen more commas and the bar.
                text &= Convert.ToString(main.PileGrid.Rows(r)(c)) & ","
            Next
            text &= "|"
        Next
        Return text
    End Function

    <Fact>
    Public Sub SaveThenOpenRestoresTheInputsAndLayers()
        Dim main As RalmeZa.frmPile = CalculationTests.WindowWithTwoLayers()
        main.chkGWT.Checked = True
        main.txtGWT.Text = "3"
        main.chkBell.Checked = True
        main.txtBellRatio.Text = "1.5"
        main.chkLimitEnd.Checked = False
        main.chkLimitSkin.Checked = False
        main.txtMaximumStructuralCapacity.Text = "900"
        main.txtMinimumCapacity.Text = "300"
        main.txtMaximumSettlement.Text = "25"
        main.txtFSb.Text = "2.5"
        main.txtFSs.Text = "3"
        main.cmbShaftInstallType.SelectedIndex = 1
        main.PileComboBox.SelectedIndex = 1
        main.txtShaftUnitWeight.Text = "24"
        main.txtShaftEs.Text = "30000000"
        main.chkIsPipe.Checked = True
        main.txtt.Text = "40"
        Dim boxes As Control() = {main.txtt, main.txtDia_Bottom, main.txtDia_Top, main.txtShaftUnitWeight, main.txtShaftEs, main.txtGWT,
            main.txtBellRatio, main.txtLmin, main.txtLmax, main.txtFSs, main.txtFSb,
            main.txtMaximumStructuralCapacity, main.txtMinimumCapacity, main.txtMaximumSettlement}
        ' The boxes are compared through Val, so the same number written in another form still
        ' matches, and an empty box counts as 0.
        Dim before As Double() = boxes.Select(Function(b) Val(b.Text)).ToArray()
        Dim soil As String = Layers(main)
        Dim file As String = IO.Path.Combine(TempFolder(), "job.pip")
        ' The status label is emptied so that the file path it holds afterwards can only come from
        ' this save.
        main.StatusMessageLabel.Text = ""
        Ui.WithDialogs(Sub() main.ToolStripButton4.PerformClick(), Ui.ChooseFile(file))
        Assert.True(IO.File.Exists(file))
        Assert.Equal(file, main.StatusMessageLabel.Text)
        ' Start again from nothing, then open the file.
        Ui.WithDialogs(Sub() main.NinthMenuItem.PerformClick(), Ui.Press("Yes"))
        Assert.Equal("", main.txtDia_Bottom.Text)
        ' The pipe option and txtt are reset by hand, so their values after opening can only come
        ' from the file.
        main.chkIsPipe.Checked = False
        main.txtt.Text = ""
        Ui.WithDialogs(Sub() main.ToolStripButton3.PerformClick(), Ui.ChooseFile(file))
        Assert.Equal(before, boxes.Select(Function(b) Val(b.Text)).ToArray())
        Assert.True(main.chkGWT.Checked)
        Assert.True(main.chkBell.Checked)
        Assert.True(main.chkIsPipe.Checked)
        Assert.False(main.chkLimitEnd.Checked)
        Assert.False(main.chkLimitSkin.Checked)
        Assert.Equal(1, main.cmbShaftInstallType.SelectedIndex)
        Assert.Equal(1, main.PileComboBox.SelectedIndex)
        Assert.Equal(0, main.cmbAnalysisMethod.SelectedIndex)
        Assert.Equal(0, main.cmbMaterial.SelectedIndex)
        ' The layer text must match cell by cell, empty cells included.
        Assert.Equal(soil, Layers(main))
        Assert.Equal("Test job", ReportPrinting.ReportState.CurrentProject.JobTitle)
        main.Hide()
    End Sub

    <Fact>
    Public Sub SaveAndOpenErrorPaths()
        Dim main As RalmeZa.frmPile = CalculationTests.WindowWithTwoLayers()
        main.StatusMessageLabel.Text = ""
        ' Passing Nothing cancels the save dialog: no file is written and the status label stays
        ' empty.
        Ui.WithDialogs(Sub() main.ToolStripButton4.PerformClick(), Ui.ChooseFile(Nothing))
        Assert.Equal("", main.StatusMessageLabel.Text)
        ' Opening a name that does not exist, in a new empty folder, makes OpenProject return
        ' False.
        Assert.False(New EarthPressure.AnalysisGlobals.WallAnalysis().OpenProject(IO.Path.Combine(TempFolder(), "missing.pip")))
        main.Hide()
    End Sub

    <Fact>
    Public Sub NewJobInformationReachesTheFile()
        Dim main As RalmeZa.frmPile = CalculationTests.WindowWithTwoLayers()
        ' ToolStripButton2 first asks a question, answered No, and then shows the job dialog where
        ' title and client are typed.
        Ui.WithDialogs(Sub() main.ToolStripButton2.PerformClick(), Ui.Press("No"),
                       Sub(f As Form)
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtJobTitle").Text = "Harbour wall"
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtClient").Text = "Port authority"
                           Ui.Press("OK")(f)
                       End Sub)
        ' File -> Job Info edits the same job.
        Ui.WithDialogs(Sub() main.ThirdMenuItem2.PerformClick(),
                       Sub(f As Form)
                           ' Only the job code is typed here; the title and client must stay as
                           ' the first dialog set them.
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtJobCode").Text = "J-7"
                           Ui.Press("OK")(f)
                       End Sub)
        Dim file As String = IO.Path.Combine(TempFolder(), "new.pip")
        main.StatusMessageLabel.Text = ""
        Ui.WithDialogs(Sub() main.ToolStripButton4.PerformClick(), Ui.ChooseFile(file))
        ' The saved project is read as plain text and must hold all three values as XML elements.
        Dim saved As String = IO.File.ReadAllText(file)
        Assert.Contains("<JobTitle>Harbour wall</JobTitle>", saved)
        Assert.Contains("<Client>Port authority</Client>", saved)
        Assert.Contains("<JobCode>J-7</JobCode>", saved)
        main.Hide()
    End Sub

    <Fact>
    Public Sub TheTrialStartOpensTheDemoJob()
        ' The demo file is copied, overwriting any earlier copy, into the startup folder before
        ' the window is made, and the new window is expected to open it at start.
        Dim demo As String = IO.Path.Combine(Application.StartupPath, "Demo.pip")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Demo.pip"), demo, True)
        Try
            Dim main As RalmeZa.frmPile = Ui.NewWindow()
            Assert.Equal("Demo pile", ReportPrinting.ReportState.CurrentProject.JobTitle)
            Assert.Equal("Demo client", ReportPrinting.ReportState.CurrentProject.Client)
            Assert.Equal({"Fill", "Sand", "Gravel"}, {1, 2, 3}.Select(Function(r) CStr(main.PileGrid.Rows(r)(1))).ToArray())
            main.Hide()
        Finally
            ' Deleting it in Finally keeps later windows from opening the demo job, even when an
            ' assert fails.
            IO.File.Delete(demo)
        End Try
    End Sub

    <Fact>
    Public Sub ExportWritesTheSoilGridIntoTheChosenFolder()
        Dim main As RalmeZa.frmPile = CalculationTests.WindowWithTwoLayers()
        Dim folder As String = TempFolder()
        Ui.WithDialogs(Sub() main.ToolStripMenuItem8.PerformClick(),
                       Sub(f As Form)
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtFolder").Text = folder
                           Ui.Press("Export")(f)
                       End Sub)
        ' The soil export is tab-separated text: a header line and one line for each of the two
        ' layers, the first starting with the name and the thickness.
        Dim lines As String() = IO.File.ReadAllLines(IO.Path.Combine(folder, "Soil Properties.xls"))
        Assert.Equal(3, lines.Length)
        Assert.Contains("Sand" & vbTab & "5", lines(1))
        main.Hide()
    End Sub

    <Fact>
    Public Sub ResultsWindowExportsPrintsAndEnlargesCharts()
        Dim main As RalmeZa.frmPile = CalculationTests.WindowWithTwoLayers()
        Dim folder As String = TempFolder()
        ' The bearing file goes into a folder of its own, so the export folder holds only the
        ' chart export's files and its count of 5 is not changed.
        Dim excel As String = IO.Path.Combine(TempFolder(), "bearing.xls")
        Dim chartParent As String = "", chartSize, sizeBack, sizeShown As Size
        Ui.WithDialogs(Sub() main.ToolStripButton5.PerformClick(),
                       Sub(f As Form)
                           Dim results As RalmeZa.frmResults = CType(f, RalmeZa.frmResults)
                           ' Each results action runs with its own nested WithDialogs: the save
                           ' dialog and its OK message, then the export dialog, then the print
                           ' question and the preview.
                           Ui.WithDialogs(Sub() results.btnSaveExcel.PerformClick(), Ui.ChooseFile(excel), Ui.Press("OK"))
                           Ui.WithDialogs(Sub() results.ToolStripButton1.PerformClick(),
                                          Sub(d As Form)
                                              Ui.FindAll(Of TextBox)(d).First(Function(t) t.Name = "txtFolder").Text = folder
                                              Ui.Press("Export")(d)
                                          End Sub)
                           Ui.WithDialogs(Sub() results.btnPrint.PerformClick(), Ui.Press("OK"), Sub(d As Form) d.Close())
                           chartSize = results.chPile.Size
                           ' OnDoubleClick is protected, so it is called through reflection to
                           ' raise the chart's double click; the enlarged size is read while that
                           ' window is open.
                           Ui.WithDialogs(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(results.chPile, {EventArgs.Empty}),
                                          Sub(d As Form)
                                              sizeShown = results.chPile.Size
                                              d.Close()
                                          End Sub)
                           ' After that window closes, the chart must be back on TabPage1 at its
                           ' old size.
                           chartParent = results.chPile.Parent.Name
                           sizeBack = results.chPile.Size
                           f.Close()
                       End Sub)
        ' The bearing table: its header row and one row a depth step.
        Assert.Equal(1 + 10, IO.File.ReadAllLines(excel).Length)
        Assert.Equal(5, IO.Directory.GetFiles(folder).Length)
        Assert.True(sizeShown.Width > chartSize.Width)
        Assert.Equal(chartSize, sizeBack)
        Assert.Equal("TabPage1", chartParent)
        main.Hide()
    End Sub
End Class
