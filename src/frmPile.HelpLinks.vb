' Wires menu items, toolbar buttons, labels and a link label on the form to help content, web
' addresses and an external program. Help topics open through
' ReportPrinting.ReportState.ShowHelpTopic, with the form as the first argument and a fixed topic
' key. Web addresses go to JaldetiaTools.Project.Navigate2, except one that goes straight to
' Process.Start. The handlers share no state and can run in any order.
Option Strict On
Partial Public Class frmPile
    Inherits Form

    ''' <summary>
    ''' One handler serves both the menu item and the toolbar button, so both open the same topic.
    ''' </summary>
    Private Sub OpenHelpTopic1(ByVal sender As Object, ByVal e As System.EventArgs) Handles SixthMenuItem.Click, ToolStripButton9.Click
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic1")
    End Sub

    Private Sub OpenHelpTopic2(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic2")
    End Sub

    Private Sub OpenHelpTopic3(ByVal sender As Object, ByVal e As System.EventArgs) Handles HintLabel.Click
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic3")
    End Sub

    Private Sub OpenHelpTopic4(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetLabel.Click
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic4")
    End Sub

    Private Sub OpenHelpTopic5(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintLabel.Click
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic5")
    End Sub

    ''' <summary>
    ''' The link-click arguments are not used, so every click of the link opens the same topic.
    ''' </summary>
    Private Sub OpenHelpTopic6(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ContactLink.LinkClicked
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic6")
    End Sub

    Private Sub OpenHelpTopic7(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic7")
    End Sub

    Private Sub OpenHelpTopic8(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic8")
    End Sub

    Private Sub RunStartupProgram(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowsMenuItem.Click
        ' Any error from Shell, such as the executable not being in the startup folder, is
        ' swallowed and the click does nothing.
        On Error Resume Next
        ' With Wait set to False, Shell returns at once without waiting for the program, and Call
        ' throws away the process ID it returns.
        Call Shell("" + Application.StartupPath + "\novoupd.exe", AppWinStyle.NormalFocus, False, -1)
    End Sub

    Private Sub OpenBlankPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebMenuItem.Click
        JaldetiaTools.Project.Navigate2("")
    End Sub

    Private Sub OpenPileDemoDownload(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        JaldetiaTools.Project.Navigate2("http://vendor.example/Downloads/Demo_PileDrill.pile")

    End Sub

    Private Sub OpenNailDemoDownload(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        JaldetiaTools.Project.Navigate2("http://vendor.example/Downloads/Demo_NailDrill.pile")

    End Sub

    Private Sub OpenTutorialVideo(ByVal sender As Object, ByVal e As System.EventArgs) Handles TutorialVideosMenuItem.Click
        JaldetiaTools.Project.Navigate2("http://www.vendor.example/help/Downloads/videos/2012-11-23_14-00-00-3point.wmv")

    End Sub

    Private Sub ShowInfoMessage(ByVal sender As Object, ByVal e As System.EventArgs) Handles AppleMenuItem.Click
        ' The name is read at click time, so if SettingsAppName is "X" the box shows "About X.".
        MsgBox("About " & ReportPrinting.ReportState.SettingsAppName & ".", MsgBoxStyle.Information)
    End Sub

    Private Sub OpenNewsPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles HomePageMenuItem.Click
        ' Errors from Navigate2 are swallowed here, unlike the download handlers above, which let
        ' them surface.
        On Error Resume Next
        JaldetiaTools.Project.Navigate2("http://www.supplier.example/index.php/the-news.html")
    End Sub

    Private Sub OpenOnlineHelpPage(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenMenuItem.Click
        On Error Resume Next
        JaldetiaTools.Project.Navigate2("http://www.vendor.example/ExcavationSupport.html")
    End Sub

    Private Sub LaunchExternalLink(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        On Error Resume Next
        ' This one URL goes to Process.Start directly instead of through Navigate2, and any error
        ' is swallowed.
        Call System.Diagnostics.Process.Start("http://www.vendor.example/Downloads/AutoCAD%20Details/IPA/")

    End Sub

    Private Sub OpenHelpTopic9(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.Click
        ' Errors from ShowHelpTopic are swallowed only in this handler.
        On Error Resume Next
        ReportPrinting.ReportState.ShowHelpTopic(Me, "HelpTopic9")

    End Sub
End Class
