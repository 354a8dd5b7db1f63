' Holds shared report state in module fields and provides page drawing, culture setup and help
' lookup that read it. DrawReportPage draws one page: a title, a header box with optional fields,
' a body box, and a footer with product name, version, print time, logo and FooterText. Set
' LogoPath and FooterText before printing. ApplyCulture sets the thread cultures and LanguageCode,
' which ShowHelpTopic uses to pick its help folder, so call it first.
Imports RalmeZa
Imports JaldetiaTools.CommonCode
Imports System.Globalization
Imports System.Threading
Imports System.Drawing.Printing

Namespace Global.ReportPrinting
Friend Module ReportState
    Public ChartControl As C1.Win.C1Chart.C1Chart, ReportName As String
    Public PrintItems(0) As EarthPressure.AnalysisGlobals.SoilProperties
    Public ReportRows As New List(Of EarthPressure.AnalysisGlobals.SoilLayer)
    Public ReportOptions As New EarthPressure.AnalysisGlobals.WallAnalysis
    Public CurrentProject As New JaldetiaTools.Project(False)
    Public ZoomFactor As Single
    Public LogoPath As String
    Public FooterText As String
    ''' <summary>
    ''' Stays "EN" until ApplyCulture replaces it with the upper-cased language part of the stored
    ''' culture name.
    ''' </summary>
    Public LanguageCode As String = "EN"
    Public SettingsAppName As String = My.Application.Info.ProductName
    Public ReportCaption As String = My.Application.Info.Description
    Public IsLoaded As Boolean, IsInitialized As Boolean = True
    Public PilePrefFolder As String

    ''' <summary>
    ''' Which capacity part a calculation computes; f_LoadFromFile maps 101 to the first entry of
    ''' its combo box.
    ''' </summary>
    Enum LevelCode
        EndBearing = 101
        SkinFriction = 102
    End Enum

    Sub DrawReportPage(ByVal caption As String, ByVal title As String, ByVal salesOrder As String, _
        ByVal description As String, ByVal qtyInstalled As String, ByVal outputFile As String, ByVal pageCount As _
        Integer, ByVal e As PrintPageEventArgs)

        ' Any failing drawing step is skipped rather than aborting the page; if the logo file
        ' cannot be loaded, logo stays Nothing and is not drawn.
        Err.Clear() : On Error Resume Next
        Dim boldFont As New Font("Verdana", 11, FontStyle.Bold), regularFont As New Font("Verdana", 9, _
            FontStyle.Regular), SolidBrushP As Brush, SolidBrushN As Brush, x As Integer, y As Integer, _
            xm As Integer, ym As Integer, rightMargin As Integer : y = 50 : If pageCount = 0 Then pageCount = 1
        ym = e.PageSettings.Margins.Top
        xm = e.PageSettings.Margins.Left
        ' x holds the bottom margin, which is used below to place the footer lines above the
        ' page's bottom edge.
        x = e.PageSettings.Margins.Bottom
        rightMargin = e.PageSettings.Margins.Right
        SolidBrushP = New SolidBrush(Color.Blue)
        SolidBrushN = New SolidBrush(Color.Black)

        e.Graphics.DrawString(title, New Font("Times New Roman", 27 _
            , FontStyle.Bold, GraphicsUnit.Point), SolidBrushP, 10, 20)
        ' The header box is 50 high. With a height of 1100 and top and bottom margins of 100, the
        ' body box runs from 160 for 790 units, and the footer lines sit at 955 and 970.
        e.Graphics.DrawRectangle(New Pen(Color.Gray, 3), xm, ym, e.PageBounds.Width _
            - xm - rightMargin, y)
        e.Graphics.DrawRectangle(New Pen(Color.Gray, 2), xm, ym + y + 10, e.PageBounds _
            .Width - xm - rightMargin, e.PageBounds.Height - x - ym - y - 60)
        ' Labels in the left column start at the left margin, and those in the right column start
        ' at half the page width. Values are offset to the right and drawn 2 units lower in the
        ' smaller font.
        If Not salesOrder = "" Then
            e.Graphics.DrawString("SO:", boldFont, SolidBrushN, _
                xm + 5, ym + 5)
            e.Graphics.DrawString(salesOrder, regularFont, SolidBrushN, xm + 83, _
                ym + 7)
        End If
        If Not description = "" Then
            e.Graphics.DrawString("Description:", boldFont, SolidBrushN, _
                e.PageBounds.Width / 2, ym + 5)
            e.Graphics.DrawString(description, regularFont, SolidBrushN, _
                e.PageBounds.Width / 2 + 56, ym + 7)
        End If
        If Not outputFile = "" Then
            e.Graphics.DrawString("Output File:", boldFont, SolidBrushN, _
                xm + 5, ym + 25)
            e.Graphics.DrawString(outputFile, regularFont, SolidBrushN, xm + 82, _
                ym + 27)
        End If
        If Not qtyInstalled = "" Then
            e.Graphics.DrawString("Qty Installed:", boldFont, SolidBrushN, _
                e.PageBounds.Width / 2, ym + 25)
            e.Graphics.DrawString(qtyInstalled, regularFont, SolidBrushN, _
                e.PageBounds.Width / 2 + 50, ym + 27)
        End If

        regularFont = New Font("Verdana", 8, FontStyle.Regular)
        e.Graphics.DrawString(SettingsAppName & " V" & Application.ProductVersion, regularFont, _
            SolidBrushN, xm, e.PageBounds.Height - x - 45)
        ' Now is turned into text with the current culture, so ApplyCulture decides how the print
        ' time looks.
        e.Graphics.DrawString(Now, regularFont, SolidBrushN, xm, _
            e.PageBounds.Height - x - 30)
        Dim logo As Image = Image.FromFile(LogoPath)
        ' Disposing the logo after drawing releases the file that Image.FromFile keeps open.
        If logo IsNot Nothing Then e.Graphics.DrawImage(logo, e.PageSettings.PaperSize.Width - _
            125, 1050, 50, 50) : logo.Dispose()
        e.Graphics.DrawString(FooterText, New Font("Courier New", 8, FontStyle.Regular, _
            GraphicsUnit.Point), SolidBrushP, e.PageSettings.PaperSize.Width - _
            350, 1065)
        ' Errors are reported once, after the whole page has been attempted, and error number 5 is
        ' left out.
        If Err.Number > 0 And Err.Number <> 5 Then _
            MsgBox("Error in print section...try again." & vbCrLf & Err.Description)
    End Sub

    Sub ApplyCulture()
        ' Reads the stored culture name, defaulting to "en-US". For example, "de-DE" gives
        ' LanguageCode "DE", and a name with no hyphen such as "fr" gives "FR".
        Dim cultureName As String = GetSetting(SettingsAppName, "SOFTWARE", "CULTUREINFO", "en-US")
        LanguageCode = cultureName.Split("-")(0).ToUpper
        ' Both cultures are set on the calling thread only, so other threads keep their own
        ' formatting.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(cultureName)
        Thread.CurrentThread.CurrentCulture = New CultureInfo(cultureName)
    End Sub

    Sub ShowHelpTopic(ByVal parentControl As Control, ByVal topicId As String)
        ' For example, with LanguageCode "DE" the file opened is help\DE\compiledhelp.chm under
        ' the startup folder.
        Help.ShowHelp(parentControl, Application.StartupPath & "\help\" & LanguageCode & "\compiledhelp.chm", _
            HelpNavigator.TopicId, topicId)
    End Sub
End Module
End Namespace
