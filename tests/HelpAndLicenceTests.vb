Imports JaldetiaTools.CommonCode

''' <summary>
''' About, licence, updates, language and quit, as the Help, Tools and File menus run them.
''' </summary>
Public Class HelpAndLicenceTests

    <Fact>
    Public Sub AboutShowsProductVersionAndCopyright()
        Dim main As RalmeZa.frmPile = Ui.NewWindow()
        Dim texts As String = ""
        Ui.WithDialogs(Sub() main.AboutMenuItem.PerformClick(),
                       Sub(f As Form)
                           texts = String.Join("|", Ui.FindAll(Of Label)(f).Select(Function(l) l.Text))
                           Ui.Press("OK")(f)
                       End Sub)
        Assert.Contains("RalmeZa", texts)
        Assert.Contains("Version " & GetType(RalmeZa.frmPile).Assembly.GetName().Version.ToString, texts)
        Assert.Contains("Copyright", texts)
        Dim message As String = ""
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
                           hardwareCode = Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtNumber").Text
                           Ui.FindAll(Of TextBox)(f).First(Function(t) t.Name = "txtKey").Text = "1234-5678-9ABC"
                           Ui.FindAll(Of Button)(f).First(Function(b) b.Name = "btnRegister").PerformClick()
                           refusal = Ui.FindAll(Of Label)(f).First(Function(l) l.Name = "lblMessage").Text
                           f.Close()
                       End Sub)
        Assert.Equal(LicenseStore.GetLicenseNumber(True, True, False, False), hardwareCode)
        Assert.NotEqual("", refusal)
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
        Dim answer As Func(Of String, Action(Of Form)) = Function(name) Sub(f As Form)
                                                                          Ui.FindAll(Of TextBox)(f).First().Text = name
                                                                          Ui.Press("OK")(f)
                                                                      End Sub
        Ui.WithDialogs(Sub() main.OptionsMenuItem.PerformClick(), answer("de-DE"))
        Assert.Equal("DE", ReportPrinting.ReportState.LanguageCode)
        Assert.Equal("de-DE", GetSetting(ReportPrinting.ReportState.SettingsAppName, "SOFTWARE", "CULTUREINFO", ""))
        Assert.Equal("de-DE", Threading.Thread.CurrentThread.CurrentCulture.Name)
        Ui.WithDialogs(Sub() main.OptionsMenuItem.PerformClick(), answer("en-US"))
        Assert.Equal("EN", ReportPrinting.ReportState.LanguageCode)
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
