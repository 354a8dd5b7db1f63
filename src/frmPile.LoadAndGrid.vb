Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports ReportPrinting

Partial Public Class frmPile
    Inherits Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this class can bind to their events.
    ''' </summary>
    Friend WithEvents optionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lookupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents homePageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents languageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents windowsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents webMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents appleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents platformSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents supportContactMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents feedbackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents feedbackSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents preferencesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents preferencesSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents skinMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "scale hd tick"
    ''' <summary>
    ''' Appends two points to the second series, from the X axis minimum to its maximum, both at the
    ''' same height, so the series draws as a flat dashed blue line across the plot with triangle
    ''' symbols at its ends. Charts with fewer than two series are left unchanged.
    ''' </summary>
    Private Sub DrawThresholdLine(ByVal e As C1.Win.C1Chart.C1Chart)
        ' The threshold line is drawn only while chkGWT is checked.
        If Me.chkGWT.Checked = False Then Exit Sub

        Dim group As ChartGroup
        group = e.ChartGroups(0)
        With group
            If .ChartData.SeriesList.Count > 1 Then
                ' Points are added to whatever series 1 already holds, so each call adds two more
                ' points rather than replacing the earlier ones.
                e.ChartGroups(0).ChartData.SeriesList(1).X.Add(e.ChartArea.AxisX.Min)
                e.ChartGroups(0).ChartData.SeriesList(1).X.Add(e.ChartArea.AxisX.Max)

                ' Val reads the leading number of the text, so "2.5" gives 2.5, while empty or
                ' non-numeric text gives 0 and puts the line at Y = 0.
                e.ChartGroups(0).ChartData.SeriesList(1).Y.Add(Val((txtGWT.Text)))
                e.ChartGroups(0).ChartData.SeriesList(1).Y.Add(Val((txtGWT.Text)))

                group.ChartData.SeriesList(1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Tri
                group.ChartData.SeriesList(1).SymbolStyle.Size = 10

                group.ChartData.SeriesList(1).LineStyle.Color = Color.Blue
                group.ChartData.SeriesList(1).LineStyle.Thickness = 1
                group.ChartData.SeriesList(1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Dash

            End If

        End With
    End Sub
#End Region

    ''' <summary>
    ''' End stops the whole application as soon as this form has closed.
    ''' </summary>
    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub

    ''' <summary>
    ''' Answering No sets Cancel, so the form stays open and OnFormClosed does not run.
    ''' </summary>
    Private Sub ConfirmExit(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If MsgBox("Do you want to close RalmeZa?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' The project and the two preference paths are set before RunStartupSequence. The combo
    ''' indexes are set after it, and setting cmbMaterial to 0 fills the shaft weight and modulus
    ''' boxes through its SelectedIndexChanged handler whenever that changes the index.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReportState.CurrentProject = New JaldetiaTools.Project(False)
        ReportState.PilePrefFolder = GetSetting(ReportState.SettingsAppName, "Preferences", "PileFolder", "")
        ReportState.LogoPath = GetSetting(ReportState.SettingsAppName, "Preferences", "MDBFileName", "")
        RunStartupSequence()
        GetPileGrid.Rows(0).Height = 35
        cmbMaterial.SelectedIndex = 0

        cmbShaftInstallType.SelectedIndex = 0
        cmbAnalysisMethod.SelectedIndex = 0
        GetPileComboBox.SelectedIndex = 0
        Me.Text = ReportState.SettingsAppName & " - " & My.Application.Info.Version.ToString

        ' The flag is True only while ResetInputs and the optional default file load run, and it
        ' is cleared before load ends.
        _defaultsApplied = True
        Call ResetInputs()
        ' When initialized, the default database file in the startup folder is loaded and the
        ' status label turns dark red; otherwise the label turns dark green.
        If ReportState.IsInitialized = True Then
            Call f_LoadFromFile(Application.StartupPath & "\" & DefaultDBAccessFileName)
            GetStatusTimeLabel.ForeColor = Color.DarkRed
        Else
            GetStatusTimeLabel.ForeColor = Color.DarkGreen
        End If
        GetStatusTimeLabel.Text = "Software command window: " & ReportState.ReportCaption
        _defaultsApplied = False

    End Sub

    ''' <summary>
    ''' Skips header row 0 and only handles rows whose column 1 is set. Column 2 is lower-cased
    ''' before the prefix test, so FINE and COARSE only match if they are lower case. FINE is tested
    ''' first, and a row matching neither keeps its current image.
    ''' </summary>
    Private Sub ApplySoilImages()
        Dim i As Integer
        For i = 1 To GetPileGrid.Rows.Count - 1
            If GetPileGrid.Rows(i).Item(1) Is Nothing = False Then
                If Convert.ToString(GetPileGrid.Rows(i).Item(2)).ToLower.StartsWith(FINE) = True Then
                    GetPileGrid.SetCellImage(i, 1, My.Resources.Fine_Grained_Soil)
                ElseIf Convert.ToString(GetPileGrid.Rows(i).Item(2)).ToLower.StartsWith(COARSE) = True Then
                    GetPileGrid.SetCellImage(i, 1, My.Resources.Coarse_Grained_Soil)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Column 3 edits repaint the schematic, column 2 edits also update that row's cumulative depth
    ''' in column 5, and column 6 edits copy the name. Soil images and the total label are refreshed
    ''' after every edit.
    ''' </summary>
    Private Sub OnGridCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles PileGrid.CellChanged
        If e.Col = 3 Then
            ' Draws straight onto the picture box surface, and the Graphics object is disposed
            ' right after painting.
            Dim schematic As Graphics = GetPictureBox.CreateGraphics
            Me.subPaintSchem(schematic)
            schematic.Dispose()
        End If
        If e.Col = 2 Then ' THE SOIL RELATIVE DENSITY SHOULD BE COPIED UNDER THE REFUSAL IF ANY: PLEASE NOTE THAT REFUSAL IS ALLOWED LIKE SOFT SOIL/VERY DENSE SOIL

            ' For example, if row 1 has thickness 2, column 5 becomes 2. If row 2 then gets 3, its
            ' column 5 becomes 2 + 3 = 5. Only the edited row is recomputed, and the rows below
            ' keep their earlier depths.
            If e.Row = 1 Then
                GetPileGrid.Rows(e.Row)(5) = GetPileGrid.Rows(e.Row)(2)
            ElseIf e.Row > 1 Then
                ' The bottom of a layer is the bottom of the one above plus its own thickness.
                GetPileGrid.Rows(e.Row)(5) = Val(GetPileGrid.Rows(e.Row - 1)(5)) + Val(GetPileGrid.Rows(e.Row)(2))
            End If
            Dim schematic As Graphics = GetPictureBox.CreateGraphics
            Me.subPaintSchem(schematic)
            schematic.Dispose()
        End If
        If e.Col = 6 Then
            GetPileNameBox.Text = GetPileGrid.Rows(e.Row)(6)
        End If

        Call ApplySoilImages()
        UpdateTotalLabel()
    End Sub

    ''' <summary>
    ''' New rows start with a placeholder in column 6, which OnGridCellChanged copies to the name
    ''' box once that cell is edited.
    ''' </summary>
    Private Sub OnGridRowAdded(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles PileGrid.AfterAddRow
        GetPileGrid.Rows(e.Row)(6) = "ENTER VALUE"
    End Sub

    Private Sub OnGridBeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles PileGrid.BeforeEdit
        ' Column 4 can be edited only when the row's column 2 equals CON_CENTRIFUGAL. Every other
        ' edit attempt on that column is cancelled.
        If e.Col = 4 Then
            If GetPileGrid.Rows(e.Row)(2) <> CON_CENTRIFUGAL Then e.Cancel = True

        End If

    End Sub


    Private Sub cmbMaterial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMaterial.SelectedIndexChanged
        ' Choices 1 and 2 force cmbShaftInstallType to index 1 and lock it, and choice 0 unlocks it
        ' without changing its selection.
        Select Case cmbMaterial.SelectedIndex
            Case 0
                ' The numeric literals are turned into text by assignment to Text, so the box
                ' shows "25".
                txtShaftUnitWeight.Text = 25
                txtShaftEs.Text = I_1800
                cmbShaftInstallType.Enabled = True
            Case 1
                txtShaftUnitWeight.Text = 9.5
                txtShaftEs.Text = I_1699R1
                cmbShaftInstallType.SelectedIndex = 1
                cmbShaftInstallType.Enabled = False
            Case 2
                txtShaftUnitWeight.Text = 70
                txtShaftEs.Text = I_1699R2
                cmbShaftInstallType.SelectedIndex = 1
                cmbShaftInstallType.Enabled = False
        End Select
    End Sub
End Class
