' Drives the pile editing panel of frmPile, in which selecting a grid row shows either an editor
' (rows whose column 3 is "Pile") or a summary panel for other rows. Each editor control writes
' its value back to a fixed column of the selected grid row and then recomputes the stress labels
' through the report coefficients. The file also copies the picture box area of the window into a
' bitmap for preview or saving. It also handles the license dialog, startup licensing with the
' splash screen, and update checks. All editor handlers write to the grid's current row, so a row
' must be selected before the controls change.
Imports C1.Win.C1FlexGrid
Imports JaldetiaTools
Imports EarthPressure
Imports ReportPrinting

Partial Public Class frmPile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the editor from the current row, but a row whose column 15 is blank is ignored.
    ''' Because of On Error Resume Next, a cell that fails to convert is skipped and loading goes on
    ''' with the next statement.
    ''' </summary>
    Private Sub OnGridSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PileGrid.SelChange

        On Error Resume Next

        ' A Row of -1 means nothing is selected.
        If GetPileGrid().Row < 0 Then Exit Sub
        If GetPileGrid().Rows(GetPileGrid().Row)(15).ToString.Trim = "" Then Exit Sub


        If GetPileGrid().Rows(GetPileGrid().Row)(3).ToString = "Pile" Then
            GetGroupBox1().Visible = True
            GetPileGroup().Visible = False


            ' The level is read before the selectors are set because setting PileSelector fires
            ' OnPileTypeChanged. That handler moves the trackbar, which rewrites column 31, so the
            ' saved level is restored afterwards.
            Dim level As Double = Val(GetPileGrid().Rows(GetPileGrid().Row)(31).ToString)
            GetPileNameBox().Text = CStr(GetPileGrid().Rows(GetPileGrid().Row)(20))
            GetPileValueBox().Text = CStr(GetPileGrid().Rows(GetPileGrid().Row)(22))
            GetTypeSelector().SelectedIndex = CInt(GetPileGrid().Rows(GetPileGrid().Row)(30))
            GetPileSelector().SelectedIndex = CInt(GetPileGrid().Rows(GetPileGrid().Row)(28))

            ' With the first option of cmbShaftInstallType only type 0 is allowed; otherwise type 0 is
            ' not, and is bumped to 1.
            If cmbShaftInstallType.SelectedIndex = 0 Then
                GetTypeSelector().SelectedIndex = 0
                GetTypeSelector().Enabled = False
            Else
                If GetTypeSelector().SelectedIndex = 0 Then GetTypeSelector().SelectedIndex = 1
                GetTypeSelector().Enabled = True
            End If

            ' The trackbar holds the level times ten. For example, 7.5 becomes 75, and
            ' SyncTrackBarValue divides it back. A value outside the trackbar range makes this
            ' assignment fail, and the failure is skipped.
            GetLevelTrackBar().Value = level * 10

        Else
            GetGroupBox1().Visible = False
            GetPileGroup().Visible = True
            UpdateTotalLabel()

        End If

    End Sub

    ''' <summary>
    ''' Shows the reaction modulus for column 26, but only when column 25 is non-empty. The install
    ''' type index is shifted by one into PileLevel, so SelectedIndex 0 becomes level 1.
    ''' </summary>
    Private Sub UpdateTotalLabel()


        If Convert.ToString(GetPileGrid().Rows(GetPileGrid().Row)(25)) <> "" Then
            GetInfoLabel().Text = "Area = " & Math.Round(ReportState.ReportOptions.Coefficients.ReactionModulus(CSng(Val(GetPileGrid().Rows(GetPileGrid().Row)(26))), CType(cmbShaftInstallType.SelectedIndex + 1, AnalysisGlobals.WallAnalysis.PileLevel)), 1)
        End If

    End Sub

    ''' <summary>
    ''' Stores the pile type selector in column 28 of the first selected row. A start row of 0 or
    ''' less exits, so only rows from 1 on are written.
    ''' </summary>
    Private Sub OnPileTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PileSelector.SelectedIndexChanged

        On Error Resume Next

        Dim stSelection As C1.Win.C1FlexGrid.CellRange = GetPileGrid().Selection

        ' Riga iniziale
        Dim iRowS As Integer = stSelection.r1

        If iRowS <= 0 Then Exit Sub

        ' When PileComboBox is at index 1, pile type 0 is refused. Switching to 1 fires this
        ' handler again with the allowed value.
        If GetPileComboBox().SelectedIndex = 1 Then
            If GetPileSelector().SelectedIndex = 0 Then
                MsgBox("The selected material is not ductile. " & vbCrLf & "Please, set the following design parameters:" & vbCrLf & "- Bending material yield stress" & vbCrLf & "- Ultimate tension stress", MsgBoxStyle.Information)
                GetPileSelector().SelectedIndex = 1
            End If
        End If

        With GetLevelTrackBar()
            ' Presets the level: index 1 gives 9.0, and indices 2 and 3 give 7.0, while index 0
            ' keeps the current level. Each change fires ValueChanged, which writes column 31 of
            ' the current row.
            Select Case GetPileSelector().SelectedIndex
                Case 1 : .Value = 90
                Case 2 : .Value = 70
                Case 3 : .Value = 70
            End Select

        End With


        GetPileGrid().Rows(iRowS)(28) = GetPileSelector().SelectedIndex


        RefreshResultLabels()

    End Sub

    ''' <summary>
    ''' Same pattern as OnPileTypeChanged, for the secondary selector stored in column 30.
    ''' </summary>
    Private Sub OnSecondaryTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeSelector.SelectedIndexChanged

        On Error Resume Next

        Dim stSelection As C1.Win.C1FlexGrid.CellRange = GetPileGrid().Selection

        ' Riga iniziale
        Dim iRowS As Integer = stSelection.r1

        If iRowS <= 0 Then Exit Sub

        If GetPileComboBox().SelectedIndex = 1 Then

            ' Type 0 is refused only when both PileComboBox and cmbShaftInstallType are at index
            ' 1. The switch to 1 re-enters this handler.
            If GetTypeSelector().SelectedIndex = 0 And cmbShaftInstallType.SelectedIndex = 1 Then
                MsgBox("The selected assembly method is not welded." & vbCrLf & "Please, set the following design parameters:" & vbCrLf & "- Bending material yield stress" & vbCrLf & "- Ultimate tension stress", MsgBoxStyle.Information)
                GetTypeSelector().SelectedIndex = 1
            End If

        End If

        GetPileGrid().Rows(iRowS)(30) = GetTypeSelector().SelectedIndex

        RefreshResultLabels()

    End Sub

    ''' <summary>
    ''' The first line takes the number in PileNameBox through Val, so text that is not a number
    ''' counts as 0. It combines that with pile type, install level and option. The second line
    ''' converts column 26 with CSng, so a blank or non-numeric cell throws. Any exception replaces
    ''' the whole label text with the NaN message.
    ''' </summary>
    Private Sub RefreshResultLabels()

        Try
            GetCountLabel().Text = "Allowable stress = " & Math.Round(ReportState.ReportOptions.Coefficients.PassiveCoefficientOf(CSng(Val(GetPileNameBox().Text)), CType(GetPileSelector().SelectedIndex, AnalysisGlobals.PileType), CType(cmbShaftInstallType.SelectedIndex + 1, AnalysisGlobals.WallAnalysis.PileLevel), CType(GetTypeSelector().SelectedIndex, AnalysisGlobals.PileOption)), 1) & " Pa"

            GetCountLabel().Text &= vbCrLf & "Yield stress - LRFD = " & Math.Round(ReportState.ReportOptions.Coefficients.ReactionModulus(CSng(GetPileGrid().Rows(GetPileGrid().Row)(26).ToString), CType(cmbShaftInstallType.SelectedIndex + 1, AnalysisGlobals.WallAnalysis.PileLevel)), 1)

        Catch ex As Exception
            GetCountLabel().Text = "Allowable stress = NaN"
        End Try


    End Sub

    ''' <summary>
    ''' The labels are refreshed before column 20 is written, which is safe because
    ''' RefreshResultLabels reads the text box rather than the cell.
    ''' </summary>
    Private Sub OnValueTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PileNameBox.TextChanged

        RefreshResultLabels()

        On Error Resume Next

        GetPileGrid().Rows(GetPileGrid().Row)(20) = GetPileNameBox().Text

    End Sub

    ''' <summary>
    ''' Column 22 is updated only when the box loses focus, not on each keystroke.
    ''' </summary>
    Private Sub OnPileValueLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PileValueBox.LostFocus

        On Error Resume Next

        GetPileGrid().Rows(GetPileGrid().Row)(22) = GetPileValueBox().Text


    End Sub

    ''' <summary>
    ''' Scroll and ValueChanged both lead to the same sync. Values set from code raise only
    ''' ValueChanged.
    ''' </summary>
    Private Sub OnTrackBarScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles LevelTrackBar.Scroll

        SyncTrackBarValue()

    End Sub

    Private Sub OnTrackBarValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LevelTrackBar.ValueChanged

        SyncTrackBarValue()

    End Sub

    Private Sub SyncTrackBarValue()

        On Error Resume Next

        ' For example, a trackbar value of 75 gives "7.5", which is stored as text in column 31
        ' and read back with Val.
        GetLevelLabel().Text = CType(GetLevelTrackBar().Value / 10, String)

        GetPileGrid().Rows(GetPileGrid().Row)(31) = GetLevelLabel().Text

    End Sub

    Private Sub OnDeleteRowClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error Resume Next

        ' Only an explicit No cancels.
        If MsgBox("The selected row will be deleted. " & vbCrLf & vbCrLf & "Continue?" & vbCrLf & vbCrLf & "(material" & GetPileGrid().Rows(GetPileGrid().Row)(1).ToString, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Removes the current grid row, then repaints the picture box so the drawing no longer
        ' shows it.
        GetPileGrid().Rows.Remove(GetPileGrid().Row)

        GetPictureBox().Refresh()


    End Sub

    ''' <summary>
    ''' The message appears only when ValidateInput returns True.
    ''' </summary>
    Private Sub OnInfoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthMenuItem.Click
        If ValidateInput() = True Then
            MsgBox("Please launch the program from within Autocad", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SixthMenuItem2.Click


        Try
            ' The preview file in the startup folder is overwritten on every preview.
            SaveCaptureToFile(Application.StartupPath & "\child.bmp")

            Dim F As New System.Windows.Forms.Form

            With F
                .BackgroundImage = System.Drawing.Image.FromFile(Application.StartupPath & "\child.bmp")
                .BackgroundImageLayout = ImageLayout.None
                .MaximizeBox = False
                .MinimizeBox = False
                .FormBorderStyle = FormBorderStyle.FixedSingle
                ' The dialog is sized to the picture box, with 20 extra pixels of height.
                .Width = GetPictureBox().Width

                F.Height = GetPictureBox().Height + 20
                .ShowDialog()

                ' The image holds the file open until it is disposed.
                .BackgroundImage.Dispose()
                .Dispose()

            End With
            F = Nothing

        Catch ex As Exception
            ' A failed capture leaves the link hidden.
            GetHelpLink().Visible = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, ReportState.SettingsAppName)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the capture to a user-chosen file and then opens it with the shell's default program
    ''' for .bmp files. Cancel exits before anything is written.
    ''' </summary>
    Private Sub OnSaveLinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HelpLink.LinkClicked
        Try
            Dim Browse As New System.Windows.Forms.SaveFileDialog

            Browse.Title = "Choose a name for your .bmp image file"
            Browse.Filter = "Bitmap image |*.bmp"


            If Browse.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            SaveCaptureToFile(Browse.FileName)

            Diagnostics.Process.Start(Browse.FileName)

        Catch ex As Exception
            GetHelpLink().Visible = True
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' A failed capture or save is handed to the caller, which reports it.
    ''' </summary>
    Private Sub SaveCaptureToFile(ByVal Path As String)

        ' The exception is rethrown unchanged, and both callers show the help link again in their
        ' Catch.
        Try

            Dim img As Bitmap

            ' A failed delete is ignored; the save below then overwrites or fails.
            Try
                If IO.File.Exists(Path) = True Then
                    IO.File.Delete(Path)
                End If
            Catch ex As Exception
            End Try

            ' The help link is hidden and DoEvents lets the window repaint before the capture, so
            ' the link is not in the bitmap. It is shown again only when the save succeeds.
            GetHelpLink().Visible = False
            Application.DoEvents()

            img = CaptureWindow()

            img.Save(Path, Imaging.ImageFormat.Bmp)
            img.Dispose()

            GetHelpLink().Visible = True

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Builds a bitmap two pixels larger than the picture box in each direction. It fills the
    ''' bitmap with BitBlt from the whole window's device context, reading from x = picture box Left
    ''' + 3 and a fixed y of 75. Under On Error Resume Next a failing step is skipped, so the result
    ''' may be partly filled.
    ''' </summary>
    Private Function CaptureWindow() As Bitmap

        On Error Resume Next

        Dim gr1 As Graphics
        Dim hdcBitmap As IntPtr
        Dim screen_graphics As Graphics = Me.CreateGraphics

        CaptureWindow = New Bitmap(GetPictureBox().Width + 2, GetPictureBox().Height + 2, screen_graphics)
        gr1 = Graphics.FromImage(CaptureWindow)
        hdcBitmap = gr1.GetHdc
        Dim hdc_win As IntPtr = GetWindowDC(Me.Handle)
        BitBlt(hdcBitmap, 0, 0, GetPictureBox().Width + 2, GetPictureBox().Height + 2, hdc_win, GetPictureBox().Left + 3, 75, SrcCopyRop)
        ' The bitmap's device context must be released before gr1 is disposed. ReleaseDC matches
        ' the GetWindowDC call above.
        gr1.ReleaseHdc(hdcBitmap)
        ReleaseDC(Me.Handle, hdc_win)
        gr1.Dispose()
        screen_graphics.Dispose()

    End Function

    Private Sub OnLicenseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalculateMenuItem.Click
        ShowLicenseManager()


    End Sub

    ''' <summary>
    ''' Builds the extra dialog text, where each later check replaces the earlier one. Additional
    ''' info wins over the release code, and the release code wins over the dongle message. The
    ''' license manager then shows that text. If the user asked for deactivation, the dongle is
    ''' released and its result goes to the confirmation.
    ''' </summary>
    Private Sub ShowLicenseManager()

        On Error Resume Next
        Dim strLicenseNumber As String
        Dim Project As New JaldetiaTools.Project(False)
        strLicenseNumber = LicenseStore.GetLicenseNumber(True, True, False, False)
        Dim strCustomDialogText As String = vbCrLf & "If you need a new license, the following hardware code should be provided: " & vbCrLf

        If LicenseStore.HasDongle() Then
            strCustomDialogText = vbCrLf & vbCrLf & "Only one of the following license components is enabled, whereas more fields are required: " & LicenseStore.GetRemainingTrialDays() & vbCrLf & LicenseStore.GetLicenseUser()
        End If

        If LicenseStore.HasReleasePwd() Then
            strCustomDialogText = vbCrLf & vbCrLf & "Please input the following release code for deactivation:" & vbCrLf & LicenseStore.GetDongleReleaseCode()
        End If

        If LicenseStore.HasAdditionalInfo() Then
            strCustomDialogText = "" & LicenseStore.GetAdditionalInfo1() & "" & LicenseStore.GetAdditionalInfo2()
        End If


        Project.ShowLicenseManager(LicenseStore.VerifyLicense(), strLicenseNumber, LicenseStore.GetCryptInstance().GetKeyList, LicenseStore.GetCryptInstance().Values, strCustomDialogText, ReportState.SettingsAppName, Application.ProductVersion.ToString)
        If Project.ForceLicenseDeactivation Then
            Project.ShowDeactivationConfirmation(strLicenseNumber, LicenseStore.ReleaseDongle())
        End If

    End Sub

    ''' <summary>
    ''' Runs at startup. Values from the crypt instance set the caption and append a second line to
    ''' SettingsAppName. The edition found in that name then decides IsLoaded and IsInitialized.
    ''' </summary>
    Private Sub RunStartupSequence()

        Try
            If LicenseStore.GetCryptInstance().Count > 0 Then
                ReportState.ReportCaption = LicenseStore.GetCryptInstance()("Code").ToString
                ReportState.SettingsAppName = ReportState.SettingsAppName & vbCrLf & LicenseStore.GetCryptInstance()("DlgName").ToString & "     "
            End If
            ' "professional" is checked first, so a name containing both words takes that branch.
            ' That branch leaves both flags as they were.
            If ReportState.SettingsAppName.ToLower.Contains("professional") Then

            ElseIf ReportState.SettingsAppName.ToLower.Contains("enterprise") Then
                ReportState.CurrentProject.Security.LicenseRequiresDongle = True
                ReportState.IsLoaded = Not ReportState.CurrentProject.Security._StartupKey(ReportState.SettingsAppName, "")
                ReportState.IsInitialized = ReportState.IsLoaded
            Else
                ReportState.IsLoaded = False
                ReportState.IsInitialized = Not (LicenseStore.VerifyLicense())
            End If

            Dim pileProject As New JaldetiaTools.Project(False)
            ' IIf evaluates both branches, so GetRemainingTrialDays and GetLicenseUser are called
            ' even when the caption is shown.
            pileProject.ShowSplash(ReportState.SettingsAppName, My.Application.Info.Description, My.Application.Info.Version.ToString, IIf(ReportState.IsInitialized, " EXPIRES IN " & LicenseStore.GetRemainingTrialDays() & Chr(13) & Chr(13) & "Special Use: " & LicenseStore.GetLicenseUser(), ReportState.ReportCaption))

            Try
                ' The registry key uses the extended SettingsAppName. A failure here is reported
                ' on its own and does not abort startup.
                SaveSetting(ReportState.SettingsAppName, "TrialPeriod", "CurrentUser", LicenseStore.GetLicenseNumber(True, True, False, False))
            Catch SAVException As Exception
                MsgBox(SAVException.Message, MsgBoxStyle.OkOnly, "")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Form Property inizialization error")
        End Try


    End Sub


    Private Sub OnCheckUpdatesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookupMenuItem.Click

        On Error Resume Next

        ' Any error from the update check is skipped silently.
        ReportState.CurrentProject.CheckForUpdates(ReportState.SettingsAppName, My.Application.Info.Version.ToString)
    End Sub


    Private Sub OnCalculateClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThirdMenuItem.Click
        CalculatePiles(True)

    End Sub


    Private Sub OnParameterChartsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FourthMenuItem2.Click
        ShowPileCharts()
    End Sub
End Class
