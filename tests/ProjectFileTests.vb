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
        Ui.WithDialogs(Sub() main.FifthMenuItem2.PerformClick(),
                       Sub(f As Form)
                           Dim document As PrintDocument = CType(f, PrintPreviewDialog).Document
                           Dim preview As New PreviewPrintController
                           document.PrintController = preview
                           document.Print()
                           page = New Bitmap(preview.GetPreviewPageInfo()(0).Image)
                           f.Close()
                       End Sub)
        ' The title is written in blue at the top left, the header box in grey below it.
        Dim blue As Integer = 0
        For x As Integer = 0 To Math.Min(page.Width, 300) - 1
            For y As Integer = 0 To Math.Min(page.Height, 80) - 1
                Dim c As Color = page.GetPixel(x, y)
                If c.B > 150 AndAlso c.R < 100 AndAlso c.G < 100 Then blue += 1
            Next
        Next
        Assert.True(blue > 50, "blue pixels: " & blue)
        main.Hide()
    End Sub
End Class
