''' <summary>
''' Shows bearing and settlement results in two grids and three charts spread over two tab pages.
''' The user can save the selected tab's grid to an Excel file, print the bearing grid, or pass all
''' five controls to the current project's export dialog. Double-clicking a chart passes it to the
''' project's ShowChart, then puts it back on its own tab at its earlier position and size. The
''' Friend members let other code read the grids and charts and replace the settlement and capacity
''' charts, which later exports then use.
''' </summary>
Public Class frmResults

    ''' <summary>
    ''' Sets up the header rows: a taller first bearing row, labels for five columns in the second
    ''' settlement row, and merging on column 0 and rows 0 and 1 so that equal neighbouring header
    ''' cells join.
    ''' </summary>
    Private Sub frmResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgBearing.Rows(0).Height = 45
        dgSettl.Rows(1).Item(0) = "Scour"
        dgSettl.Rows(1).Item(1) = "권고심도"
        dgSettl.Rows(1).Item(2) = "지표면 침하량"
        dgSettl.Rows(1).Item(3) = "종국침하량"
        dgSettl.Rows(1).Item(4) = "탄성침하량"
        dgSettl.Cols(0).AllowMerging = True
        dgSettl.Rows(0).AllowMerging = True
        dgSettl.Rows(1).AllowMerging = True

        ' The legend spans the chart width less 30 pixels and sits at the top. The other two
        ' charts copy this size and compass so that all three legends match.
        chPile.Legend.Size = New Size(chPile.Width - 30, 45)
        chPile.Legend.Compass = C1.Win.C1Chart.CompassEnum.North

        chPall.Legend.Size = chPile.Legend.Size
        chPall.Legend.Compass = chPile.Legend.Compass

        chSettl.Legend.Size = chPile.Legend.Size
        chSettl.Legend.Compass = chPile.Legend.Compass

    End Sub

    Private Sub btnSaveExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExcel.Click
        Try
            Dim dlg As New SaveFileDialog
            dlg.Title = "Register Save"
            dlg.Filter = "MS Excel file(*.xls)|*.xls"
            ' Cancelling returns before anything is written or reported.
            If dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            ' Index 0 is the bearing tab, and any other index saves the settlement grid. The flags
            ' keep the fixed header cells and merged ranges in the file.
            If tabResults.SelectedIndex = 0 Then
                dgBearing.SaveExcel(dlg.FileName, "Bearing", C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or _
                                    C1.Win.C1FlexGrid.FileFlags.SaveMergedRanges)
            Else
                dgSettl.SaveExcel(dlg.FileName, "Settlement", C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or _
                                  C1.Win.C1FlexGrid.FileFlags.SaveMergedRanges)
            End If

            MsgBox("File name: " & dlg.FileName, vbInformation)
        Catch ex As Exception
            ' Errors from the dialog or the save are shown to the user rather than raised.
            MsgBox(ex.Message, vbCritical) 'Show the Error message

        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Prints the bearing grid whichever tab is selected.
        dgBearing.PrintGrid("Bearing", C1.Win.C1FlexGrid.PrintGridFlags.FitToPage Or _
                            C1.Win.C1FlexGrid.PrintGridFlags.FitToPageWidth Or _
                            C1.Win.C1FlexGrid.PrintGridFlags.ShowPageSetupDialog Or _
                            C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog Or _
                            C1.Win.C1FlexGrid.PrintGridFlags.ExtendLastCol)
    End Sub

    Private Sub chMaxValue_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chPile.DoubleClick, chPall.DoubleClick, chSettl.DoubleClick
        ' Any failure is ignored, leaving the chart wherever it ended up.
        Try
            ' Position and size are read first so they can be put back after ShowChart and the
            ' change of parent.
            Dim StartPos As Point = sender.Location
            Dim StartSize As Size = sender.Size

            'Return the Chart to the original position.
            ReportPrinting.ReportState.CurrentProject.ShowChart(sender, True)

            ' The settlement chart belongs on TabPage2 and the other two charts on TabPage1.
            If sender Is chSettl Then
                sender.Parent = TabPage2
            Else
                sender.Parent = TabPage1
            End If

            sender.Location = StartPos
            sender.Size = StartSize

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' A failing step moves on to the next, so the dialog still opens even if some options were
        ' not added.
        On Error Resume Next
        ReportPrinting.ReportState.CurrentProject.Export.Clear()

        Dim t As JaldetiaTools.Project.stExportOption

        ' Each entry gets its own new instance. Grids go into TOptions and charts into GOptions.
        t = New JaldetiaTools.Project.stExportOption
        t._Control = dgBearing
        t.Caption = "Bearing & Settlement"
        ReportPrinting.ReportState.CurrentProject.Export.TOptions.Add(t)
        t = New JaldetiaTools.Project.stExportOption
        t._Control = dgSettl
        t.Caption = "Settlement"
        ReportPrinting.ReportState.CurrentProject.Export.TOptions.Add(t)
        t = New JaldetiaTools.Project.stExportOption
        t._Control = chPile
        t.Caption = "Each Pile"
        ReportPrinting.ReportState.CurrentProject.Export.GOptions.Add(t)
        t = New JaldetiaTools.Project.stExportOption
        t._Control = chPall
        t.Caption = "Pile Capacity"
        ReportPrinting.ReportState.CurrentProject.Export.GOptions.Add(t)
        t = New JaldetiaTools.Project.stExportOption
        t._Control = chSettl
        t.Caption = "Maximum Settlement"
        ReportPrinting.ReportState.CurrentProject.Export.GOptions.Add(t)

        ReportPrinting.ReportState.CurrentProject.Export.ShowExportDialog(Me.BackColor, False)
    End Sub
    Friend Function GetBearingGrid() As C1.Win.C1FlexGrid.C1FlexGrid
        Return dgBearing
    End Function

    Friend Function GetSettlementGrid() As C1.Win.C1FlexGrid.C1FlexGrid
        Return dgSettl
    End Function

    Friend Function GetPileChart() As C1.Win.C1Chart.C1Chart
        Return chPile
    End Function

    Friend Function GetPallChart() As C1.Win.C1Chart.C1Chart
        Return chPall
    End Function

    Friend Function GetSettlementChart() As C1.Win.C1Chart.C1Chart
        Return chSettl
    End Function

    ''' <summary>
    ''' Exports built after this call use the new chart.
    ''' </summary>
    Friend Sub SetSettlementChart(ByVal chart As C1.Win.C1Chart.C1Chart)
        chSettl = chart
    End Sub

    Friend Sub SetPallChart(ByVal chart As C1.Win.C1Chart.C1Chart)
        chPall = chart
    End Sub
End Class
