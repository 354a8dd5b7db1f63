Imports JaldetiaTools.CommonCode

''' <summary>
''' About, licence, updates, language and quit, as the Help, Tools and File menus run them.
''' </summary>
Public Class HelpAndLicenceTests

    <Fact>
    Public Sub AboutShowsProductVersionAndCopyright()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim texts As String = ""
        ' All label texts of the About box are joined with a bar, so each Contains check looks
        ' across every label at once; the expected version comes from the assembly holding
        ' frmPile.
        Ui.WithDialogs(Sub() main.AboutMenuItem.PerformClick(),
                       Sub(f As Form)
                           texts = String.Join("|", Ui.FindAll(Of Label)(f).Select(Function(l) l.Text))
                           Ui.Press("OK")(f)
                       End Sub)
        Assert.Contains("RalmeZa", texts)
        Assert.Contains("Version " & GetType(RalmeZa.frmPile).Assembly.GetName().Version.ToString, texts)
        Assert.Contains("Copyright", texts)
        Dim message As String = ""
        ' AppleMenuItem only shows a message box, whose text is captured.
        Ui.WithDialogs(Sub() main.AppleMenuItem.PerformClick(), Ui.Read(Sub(t) message = t))
        Assert.Equal("About RalmeZa.", message)
        main.Hide()
    End Sub

    <Fact>
    Public Sub LicenceManagerRefusesAnyKeyAndTheProgramStaysInTrial()
        Dim main As RalmeZa.frmPile = Ui.StartProgram()
        Dim hardwareCode, refusal As String
        Ui.WithDialogs(Sub() main.CalculateMenuItem.PerformClick(),
                       Sub(f As Form)
                           ' The code shown in txtNumber must equal LicenseStore.GetLicenseNumber
                           ' called with these same four flags.
                           hardwareCode = Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtNumber").Text
                           ' A made-up key is typed and registered, after which the message label
                           ' must hold some refusal text.
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtKey").Text = "1234-5678-9ABC"
                           Ui.FindAll(Of Button)(f).First(Function(b) b.Name = "btnRegister").PerformClick()
                           refusal = Ui.FindAll(Of Label)(f).First(Function(l) l.Name = "lblMessage").Text
                           f.Close()
                       End Sub)
        Assert.Equal(LicenseStore.GetLicenseNumber(True, True, False, False), hardwareCode)
        Assert.NotEqual("", refusal)
        ' After the refusal VerifyLicense is still False, yet the report state is initialized and
        ' the status time label turns dark red.
        Assert.False(LicenseStore.VerifyLicense())
        Assert.True(ReportPrinting.ReportState.IsInitialized)
        Assert.Equal(Color.DarkRed, main.StatusTimeLabel.ForeColor)
        main.Hide()
    End Sub

    <Fact>
    Public Sub UpdateCheckComparesWithTheLocalUpdateFile()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim message As String = ""
        Ui.WithDialogs(Sub() main.LookupMenuItem.PerformClick(), Ui.Read(Sub(t) message = t))
        Assert.Equal("Version " & GetType(RalmeZa.frmPile).Assembly.GetName().Version.ToString & " is the newest version.", message)
        main.Hide()
    End Sub

    <Fact>
    Public Sub SetLanguageSavesTheCultureAndAppliesIt()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        ' answer builds a dialog handler that types the given culture name into the first text box
        ' and presses OK.
        Dim answer As Func(Of String, Action(Of Form)) = Function(name) Sub(f As Form)
                                                                          Ui.FindAll(Of TextBox)(f).First().Text = name
                                                                          Ui.Press("OK")(f)
                                                                      End Sub
        Ui.WithDialogs(Sub() main.OptionsMenuItem.PerformClick(), answer("de-DE"))
        ' The language code is the language part in upper case: de-DE gives DE and en-US gives EN,
        ' while the full name is saved under SOFTWARE, CULTUREINFO and set on the current thread.
        Assert.Equal("DE", ReportPrinting.ReportState.LanguageCode)
        Assert.Equal("de-DE", GetSetting(ReportPrinting.ReportState.SettingsAppName, "SOFTWARE", "CULTUREINFO", ""))
        Assert.Equal("de-DE", Threading.Thread.CurrentThread.CurrentCulture.Name)
        Ui.WithDialogs(Sub() main.OptionsMenuItem.PerformClick(), answer("en-US"))
        Assert.Equal("EN", ReportPrinting.ReportState.LanguageCode)
        ' An unknown name is reported; nothing is saved and the culture stays.
        Dim message As String = ""
        ' This step relies on the en-US run before it: after the invalid name the saved setting
        ' and the culture must still be en-US.
        Ui.WithDialogs(Sub() main.OptionsMenuItem.PerformClick(), answer("xx-bad"), Ui.Read(Sub(t) message = t))
        Assert.NotEqual("", message)
        Assert.Equal("en-US", GetSetting(ReportPrinting.ReportState.SettingsAppName, "SOFTWARE", "CULTUREINFO", ""))
        Assert.Equal("en-US", Threading.Thread.CurrentThread.CurrentCulture.Name)
        main.Hide()
    End Sub

    <Fact>
    Public Sub WebLinksAreHandedToXdgOpen()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        ' An xdg-open on PATH that records the URL it is given.
        Dim folder As String = ProjectFileTests.TempFolder()
        Dim record As String = IO.Path.Combine(folder, "url.txt")
        Dim script As String = IO.Path.Combine(folder, "xdg-open")
        ' The script writes its first argument, without a newline, to url.txt in the same folder;
        ' chmod then makes it executable.
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf %s ""$1"" > """ & record & """" & vbLf)
        Shell("chmod +x """ & script & """", AppWinStyle.Hide, True)
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' The folder goes first on PATH, joined with a colon, so this script is found before any
        ' other xdg-open.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
        Try
            main.TutorialVideosMenuItem.PerformClick()
            ' The link is opened by another process, so the file is polled up to 50 times at 100
            ' ms, about 5 seconds, until it has content.
            For i As Integer = 1 To 50
                If IO.File.Exists(record) AndAlso IO.File.ReadAllText(record) <> "" Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            ' PATH is restored in Finally, so a failing click does not leave the script on PATH
            ' for later tests.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Assert.Equal("http://www.vendor.example/help/Downloads/videos/2012-11-23_14-00-00-3point.wmv", IO.File.ReadAllText(record))
        main.Hide()
    End Sub

    <Fact>
    Public Sub QuitAnsweredNoKeepsTheWindowOpen()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Ui.WithDialogs(Sub() main.SeventhMenuItem.PerformClick(), Ui.Press("No"))
        Assert.True(main.Visible)
        Assert.False(main.IsDisposed)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ConversionCalculatorValidatesThenPointsToTheHostProgram()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim message As String = ""
        ' Without a job title and client the validation first asks for the job information.
        ReportPrinting.ReportState.CurrentProject = New JaldetiaTools.Project(False)
        Ui.WithDialogs(Sub() main.FourthMenuItem.PerformClick(),
                       Sub(f As Form)
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtJobTitle").Text = "Bridge"
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtClient").Text = "City"
                           Ui.Press("OK")(f)
                       End Sub,
                       Ui.Read(Sub(t) message = t))
        Assert.Equal("Bridge", ReportPrinting.ReportState.CurrentProject.JobTitle)
        Assert.Equal("Please launch the program from within Autocad", message)
        main.Hide()
    End Sub
End Class
