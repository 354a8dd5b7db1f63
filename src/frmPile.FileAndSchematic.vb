' Loads and saves pile-design projects through the shared ReportPrinting.ReportState objects, and
' draws a schematic of the soil layers, water table, pile and optional bell. f_LoadFromFile copies
' an opened project into the input controls and rebuilds the soil grid from one delimited string.
' f_SaveInfo runs CalculatePiles and then saves through the same ReportOptions. subPaintSchem
' draws the picture from the Paint event, and also through CreateGraphics when a dimension text
' box changes. The toolbar and menu handlers lead to these methods or to the project dialogs held
' by CurrentProject.
Imports C1.Win.C1FlexGrid

Partial Public Class frmPile
    Inherits System.Windows.Forms.Form

#Region "File - Open/Save"
    ''' <summary>
    ''' Stops with False when OpenProject returns False. On success the same ReportOptions object
    ''' supplies every control value below.
    ''' </summary>
    Private Function f_LoadFromFile(Optional ByVal FilePath As String = "") As Boolean
        If ReportPrinting.ReportState.ReportOptions.OpenProject(FilePath) = False Then Return False
        With ReportPrinting.ReportState.ReportOptions
            ' CurrentProject is replaced by the loaded project, so later saves, About and
            ' project-info dialogs all act on it.
            ReportPrinting.ReportState.CurrentProject = .Project
            ' The status label holds the file path, and f_SaveInfo reads it back as the save path,
            ' so this text is also the current file location.
            Me.GetStatusMessageLabel().Text = .FilePath
            ' Analysis codes start at EndBearing (101), so code 101 selects index 0 and 102
            ' selects index 1.
            Me.cmbAnalysisMethod.SelectedIndex = .Settings.Standard - ReportPrinting.ReportState.LevelCode.EndBearing
            ' DesignMethod is 1-based here: value 1 selects index 0.
            Me.GetPileComboBox().SelectedIndex = .DesignMethod - 1
            Me.chkLimitEnd.Checked = .UseMaximumPressure
            Me.chkLimitSkin.Checked = .UseLimitingState
            Me.txtFSb.Text = .Spacing.AlongSpacing
            Me.txtFSs.Text = .Spacing.AcrossSpacing
            ' Setting this index raises cmbShaftInstallType_SelectedIndexChanged when the value
            ' differs, which resets and enables or disables the type selector.
            Me.cmbShaftInstallType.SelectedIndex = .WallCondition - 1
            Me.cmbMaterial.SelectedIndex = .Material.MaterialName
            Me.txtShaftUnitWeight.Text = .Material.UnitWeight
            Me.txtShaftEs.Text = .Material.SaturatedUnitWeight
            Me.txtMaximumStructuralCapacity.Text = .Settings.Parameters.ThirdFactor
            Me.txtMinimumCapacity.Text = .Settings.Parameters.FourthFactor
            Me.txtMaximumSettlement.Text = .Settings.Parameters.FifthFactor
            Me.txtDia_Bottom.Text = .Section.BottomWidth
            Me.txtDia_Top.Text = .Section.TopWidth
            Me.txtBellRatio.Text = .LoadFactor
            Me.chkBell.Checked = .Settings.Parameters.UseLateralLimit
            Me.chkIsPipe.Checked = .Settings.Parameters.UseInclination
            ' Cover is shown times 100, so a stored 0.05 appears as 5.
            Me.txtt.Text = .Section.Cover * 100
            Me.txtLmin.Text = .Settings.Parameters.FirstFactor
            Me.txtLmax.Text = .Settings.Parameters.SecondFactor
            Me.txtLsteps.Text = ""
            Me.txtGWT.Text = .Profile.Water.Level
            Me.chkGWT.Checked = .Profile.Water.HasWaterTable
            ' Soil layers are stored in ReportTitle as records split by "|", with fields split by
            ' ",". Row 0 is left alone and layer k fills grid row k, hence the extra row in Count.
            If .ReportTitle <> "" Then
                Dim sSoilLayers() As String = .ReportTitle.Split("|")
                Me.GetPileGrid().Rows.Count = sSoilLayers.Length + 1
                For rr = 1 To sSoilLayers.Length
                    If sSoilLayers(rr - 1).ToString <> "" Then
                        ' Columns 1 to Cols.Count-2 take fields 0 onward. A non-empty record with
                        ' fewer fields throws an IndexOutOfRangeException out of this method,
                        ' since no error handling is active yet.
                        For ii = 1 To GetPileGrid().Cols.Count - 2
                            GetPileGrid().Rows(rr)(ii) = sSoilLayers(rr - 1).ToString.Split(",")(ii - 1)
                        Next
                        ' Numeric codes are turned into display text. When the Fix cell reads 1,
                        ' Fictitious becomes "1" and field 3 picks the text: 1 gives Constrained,
                        ' 2 gives Fixed, anything else gives None. A non-numeric field 3 fails the
                        ' string-to-number comparison.
                        If Val(GetPileGrid().Rows(rr)(vsfV2Columns.Fix)) = 1 Then
                            GetPileGrid().Rows(rr)(vsfV2Columns.Fictitious) = "1"
                            If sSoilLayers(rr - 1).ToString.Split(",")(3) = 1 Then
                                GetPileGrid().Rows(rr)(vsfV2Columns.Fix) = "Constrained"
                            ElseIf sSoilLayers(rr - 1).ToString.Split(",")(3) = 2 Then
                                GetPileGrid().Rows(rr)(vsfV2Columns.Fix) = "Fixed"
                            Else
                                GetPileGrid().Rows(rr)(vsfV2Columns.Fix) = "None"
                            End If
                        ElseIf Val(GetPileGrid().Rows(rr)(vsfV2Columns.isStone)) = 2 Then
                            GetPileGrid().Rows(rr)(vsfV2Columns.isStone) = "Stone Column"
                        Else
                            GetPileGrid().Rows(rr)(vsfV2Columns.isStone) = "None"
                        End If
                    End If
                Next
            End If
        End With
        ' Runs after all fields are filled, so it sees the loaded values. Its result is not used
        ' here.
        ValidateInput()
        ' Covers only the row selection below, which picks the second-to-last row. Any error from
        ' it is ignored.
        On Error Resume Next
        Me.GetPileGrid().Row = Me.GetPileGrid().Rows.Count - 2
    End Function
#End Region

#Region "Info"
    ''' <summary>
    ''' CalculatePiles(False) runs before the project is typed and saved. The path comes from the
    ''' status label and is written back after SaveProject, so the label shows whatever path
    ''' ReportOptions holds afterwards.
    ''' </summary>
    Private Function f_SaveInfo() As Boolean
        'Project Details
        Call CalculatePiles(False)
        ReportPrinting.ReportState.CurrentProject.Type = JaldetiaTools.Project.enProjectTypes.Pile
        ReportPrinting.ReportState.ReportOptions.FilePath = Me.GetStatusMessageLabel().Text
        ReportPrinting.ReportState.ReportOptions.SaveProject()
        Me.GetStatusMessageLabel().Text = ReportPrinting.ReportState.ReportOptions.FilePath
    End Function

    ''' <summary>
    ''' Yes saves the current project, No swaps in a new empty project, and Cancel keeps it
    ''' unchanged. In all three cases the project-info editor opens afterwards.
    ''' </summary>
    Private Sub f_EditProjectDetails()
        Dim iChoice As MsgBoxResult = MsgBox(ResStr_185, MsgBoxStyle.YesNoCancel)
        If iChoice = MsgBoxResult.Yes Then
            ReportPrinting.ReportState.CurrentProject.Save(ReportPrinting.ReportState.ReportOptions, False)
        ElseIf iChoice = MsgBoxResult.No Then
            ReportPrinting.ReportState.CurrentProject = New JaldetiaTools.Project(False)
        End If
        ReportPrinting.ReportState.CurrentProject.EditProjectInfo(True, False, True, False)
    End Sub
#End Region

#Region "GUI Control"
    ''' <summary>
    ''' Also runs when f_LoadFromFile sets a different index, so a loaded project shows or hides
    ''' these five controls together.
    ''' </summary>
    Private Sub cmbAnalysisMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAnalysisMethod.SelectedIndexChanged
        ' Only the first analysis method shows the grid and its related controls.
        Dim bAll As Boolean = IIf(Me.cmbAnalysisMethod.SelectedIndex = 0, False, True)
        Me.GetPileGrid().Visible = Not bAll
        Me.lblSoilLayers.Visible = Not bAll
        Me.chkLimitEnd.Visible = Not bAll
        Me.chkLimitSkin.Visible = Not bAll
        Me.cmbShaftInstallType.Visible = Not bAll
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeventhMenuItem.Click
        ' Close asks first; only Yes goes on to OnFormClosed, which ends the program.
        Me.Close()
    End Sub
    ''' <summary>
    ''' The thickness box accepts input only while chkIsPipe is checked. Enabling it also moves
    ''' focus there.
    ''' </summary>
    Private Sub chkIsPipe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsPipe.CheckedChanged
        Me.txtt.Enabled = Me.chkIsPipe.Checked
        If Me.txtt.Enabled Then Me.txtt.Select()
    End Sub

    ''' <summary>
    ''' The About fields are refreshed from the assembly information every time, before the dialog
    ''' is shown.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        With ReportPrinting.ReportState.CurrentProject
            .About.CompanyName = My.Application.Info.CompanyName
            .About.CopyRight = My.Application.Info.Copyright
            .About.ProductName = ReportPrinting.ReportState.SettingsAppName

            .About.Version = My.Application.Info.Version.ToString
            ReportPrinting.ReportState.CurrentProject.ShowAbout(.About.ProductName, .About.Version, .About.CopyRight)
        End With
    End Sub

    ''' <summary>
    ''' This is the one shown caller that passes True to CalculatePiles. Saving and charting pass
    ''' False.
    ''' </summary>
    Private Sub tsbCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Call CalculatePiles(True)
    End Sub

    ''' <summary>
    ''' Saving happens only after ValidateInput succeeds. Otherwise a warning is shown and nothing
    ''' is written.
    ''' </summary>
    Private Sub tsbSaveJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If ValidateInput() Then
            f_SaveInfo()
        Else
            MsgBox(ResStr_187, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' An empty path is passed, so OpenProject decides how the file is chosen.
    ''' </summary>
    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call f_LoadFromFile("")
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item share this handler.
    ''' </summary>
    Private Sub tsbNewJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, ToolStripMenuItem7.Click
        Call f_EditProjectDetails()
    End Sub


    ''' <summary>
    ''' The Graphics belongs to the Paint event and is not disposed here, unlike the CreateGraphics
    ''' callers below.
    ''' </summary>
    Private Sub PictureBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox.Paint
        Call subPaintSchem(e.Graphics)
    End Sub
    ''' <summary>
    ''' Every drawing step sits inside a Try with an empty Catch, so an error leaves the picture
    ''' partly drawn without a message.
    ''' </summary>
    Private Sub subPaintSchem(ByVal g As System.Drawing.Graphics)
        Try
            If g Is Nothing Then Exit Sub
            g.Clear(Me.BackColor)
            ' Rows 1 to Count-2 are read in every loop, so at least two layer rows are needed
            ' before anything beyond the clear is drawn.
            If Me.GetPileGrid().Rows.Count <= 3 Then Exit Sub

            Dim cColor As Color
            Dim iDepth, iTotalDepth, iDepthSum As Single
            Dim i As Integer
            cColor = New Color
            ' The total depth sums column 2 over rows whose column 1 is set. This total fixes the
            ' vertical scale for all shapes.
            For i = 1 To Me.GetPileGrid().Rows.Count - 2
                If Me.GetPileGrid().Rows(i)(1) IsNot Nothing Then
                    iTotalDepth += Val(Me.GetPileGrid().Rows(i)(2).ToString)
                End If
            Next

            ' xStart is never assigned, so it stays 0 and every shape begins at the left edge.
            Dim xStart, xWidth As Single
            Dim iGroundHeight As Single
            Dim scaleFactor As Single
            Dim iGround, rPileDepth As Single
            xWidth = Me.GetPictureBox().Width
            iGround = 40
            iGroundHeight = Me.GetPictureBox().Height - iGround
            ' Pixels per depth unit below the 40 px ground band. A 440 px box gives 400 px, and
            ' layers of 5 and 15 give 400/20 = 20 px per unit.
            scaleFactor = iGroundHeight / iTotalDepth


            Dim myBrush As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Wave, Color.FromArgb(255, 0, 0, 250), Color.Transparent)

            'draw WaterDepth
            If Me.chkGWT.Checked Then
                ' Water line y is 40 + level × scale; level 5 at scale 20 gives y = 140. The hatch
                ' fills from there to the bottom of the total depth.
                rPileDepth = iGround + (Val(Me.txtGWT.Text) * scaleFactor)
                Dim p As New Pen(System.Drawing.Color.Blue)
                p.Width = 2
                p.Brush = Brushes.Cyan
                g.FillRectangle(myBrush, New Rectangle(xStart, iGround + (Val(Me.txtGWT.Text) * scaleFactor), xWidth, (iTotalDepth - Val(Me.txtGWT.Text)) * scaleFactor))
                g.DrawLine(p, xStart, rPileDepth, xWidth, rPileDepth)
                p.Dispose()
            End If
            ' The hatch brush is disposed whether or not the water table was drawn.
            myBrush.Dispose()


            'draw elevations
            For i = 1 To Me.GetPileGrid().Rows.Count - 2
                If Me.GetPileGrid().Rows(i)(1) IsNot Nothing Then
                    iDepth = Val(Me.GetPileGrid().Rows(i)(2).ToString)
                    ' Column 3 picks the colour. A name other than sandy_ground or concrete keeps
                    ' the previous layer's colour, because cColor is not reset. Before any match,
                    ' cColor is the default Color, whose zero alpha draws nothing visible.
                    If Me.GetPileGrid().Rows(i)(3) IsNot Nothing Then
                        Select Case Me.GetPileGrid().Rows(i)(3).ToString.ToLower
                            Case "sandy_ground"
                                cColor = Color.FromArgb(150, System.Drawing.Color.Orange)
                            Case "concrete"
                                cColor = Color.FromArgb(150, System.Drawing.Color.DarkGreen)
                        End Select
                    End If

                    Using layerBrush As New SolidBrush(cColor)
                        ' Layers stack down from the ground line. Depths 5 and 15 at scale 20 fill
                        ' y 40–140 and 140–440.
                        g.FillRectangle(layerBrush, New Rectangle(xStart, iGround + (iDepthSum * scaleFactor), xWidth, (iDepth * scaleFactor)))
                    End Using
                    iDepthSum += iDepth
                End If
            Next
            ' The building image is placed 15 px left of centre and 35 px above the ground line.
            ' The ground line is then drawn twice, one pixel apart, for a 2 px edge.
            g.DrawImage(My.Resources.Building, (xStart + xWidth / 2) - 15, iGround - 35)
            g.DrawLine(Pens.Brown, xStart, iGround, xWidth, iGround)
            g.DrawLine(Pens.Brown, xStart, iGround + 1, xWidth, iGround + 1)

            'draw pile
            Dim oPoint(3) As PointF
            ' The pile is a trapezoid with corners top-left, top-right, bottom-right, bottom-left.
            ' Its top width comes from txtDia_Top, its bottom width from txtDia_Bottom and its
            ' depth from txtLmax. Widths use the same scale as depth, so proportions are
            ' kept.
            oPoint(0).X = xStart + (xWidth / 2) - (Val(Me.txtDia_Top.Text) / 2) * (scaleFactor)
            oPoint(0).Y = iGround
            oPoint(1).X = xStart + (xWidth / 2) + (Val(Me.txtDia_Top.Text) / 2) * (scaleFactor)
            oPoint(1).Y = iGround
            oPoint(2).X = xStart + (xWidth / 2) + (Val(Me.txtDia_Bottom.Text) / 2) * (scaleFactor)
            ' The bottom edge sits at 40 + scale × txtLmax; 12 at scale 20 gives y = 280.
            oPoint(2).Y = iGround + (scaleFactor) * Val(Me.txtLmax.Text)
            oPoint(3).X = xStart + (xWidth / 2) - (Val(Me.txtDia_Bottom.Text) / 2) * (scaleFactor)
            oPoint(3).Y = iGround + (scaleFactor) * Val(Me.txtLmax.Text)

            ' The pile is drawn after the layers so it covers them. The labels come later and stay
            ' on top.
            g.FillPolygon(Brushes.DarkSlateGray, oPoint)

            ' This adds a piece below the pile whose height equals the txtDia_Bottom width. Its
            ' base is that width times the bell ratio; a width of 1 with ratio 2 gives a base 2 wide.
            If Me.chkBell.Checked Then
                Dim oPoint1(3) As PointF

                oPoint1(0).X = xStart + (xWidth / 2) + (Val(Me.txtDia_Bottom.Text) / 2) * (scaleFactor)
                oPoint1(0).Y = iGround + (scaleFactor) * Val(Me.txtLmax.Text)

                oPoint1(1).X = xStart + (xWidth / 2) - (Val(Me.txtDia_Bottom.Text) / 2) * (scaleFactor)
                oPoint1(1).Y = iGround + (scaleFactor) * Val(Me.txtLmax.Text)

                oPoint1(2).X = xStart + (xWidth / 2) - (Val(Me.txtDia_Bottom.Text) * Val(Me.txtBellRatio.Text) / 2) * (scaleFactor)
                oPoint1(2).Y = iGround + (scaleFactor) * (Val(Me.txtLmax.Text) + Val(Me.txtDia_Bottom.Text))

                oPoint1(3).X = xStart + (xWidth / 2) + (Val(Me.txtDia_Bottom.Text) * Val(Me.txtBellRatio.Text) / 2) * (scaleFactor)
                oPoint1(3).Y = iGround + (scaleFactor) * (Val(Me.txtLmax.Text) + Val(Me.txtDia_Bottom.Text))

                g.FillPolygon(Brushes.DarkSlateGray, oPoint1)
            End If


            ' The offset is reset so each label lines up with the top of the layer drawn in the
            ' second loop.
            iDepthSum = 0
            For i = 1 To Me.GetPileGrid().Rows.Count - 2
                If Me.GetPileGrid().Rows(i)(1) IsNot Nothing Then
                    iDepth = Val(Me.GetPileGrid().Rows(i)(2).ToString)
                    If Me.GetPileGrid().Rows(i)(1) IsNot Nothing Then
                        ' The label sits 3 px inside the top-left of its layer, with ft in Imperial
                        ' mode and m otherwise.
                        Using labelFont As New Drawing.Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Pixel)
                            ' The text reads the uppercased name, the layer depth and the unit,
                            ' e.g. "CLAY, 5, m".
                            g.DrawString(Me.GetPileGrid().Rows(i)(1).ToString.ToUpper & ", " & iDepth & ", " & IIf(EarthPressure.AnalysisGlobals.Units = EarthPressure.AnalysisGlobals.CalculationMode.Imperial, "ft", "m") & "", labelFont, Brushes.DarkRed, xStart + 3, iGround + iDepthSum * scaleFactor + 3)
                        End Using
                    End If


                    iDepthSum += iDepth
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' No Handles clause is shown here. CreateGraphics output is not kept, so the next Paint event
    ''' redraws over it.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schematic As Graphics = Me.GetPictureBox().CreateGraphics
        subPaintSchem(schematic)
        schematic.Dispose()
    End Sub

    ''' <summary>
    ''' Repaints at once when a dimension box changes. On Error Resume Next also ignores failures in
    ''' CreateGraphics or Dispose. The check boxes chkGWT and chkBell are not handled here.
    ''' </summary>
    Private Sub Schematic_Redraw(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDia_Bottom.TextChanged, txtDia_Top.TextChanged, txtLmax.TextChanged, txtGWT.TextChanged, txtBellRatio.TextChanged
        On Error Resume Next
        Dim schematic As Graphics = Me.GetPictureBox().CreateGraphics
        subPaintSchem(schematic)
        schematic.Dispose()
    End Sub

#End Region

#Region "Soil Properties"
    ''' <summary>
    ''' Earlier export options are cleared, so the dialog offers only the soil grid, under the
    ''' caption "Soil Properties".
    ''' </summary>
    Private Sub menuExportSoil_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        With ReportPrinting.ReportState.ReportOptions.Project.Export
            .Clear()
            .AddExportOption(Me.GetPileGrid(), "Soil Properties", JaldetiaTools.Project.enExportObject.Grid)
            .ShowExportDialog(System.Drawing.Color.WhiteSmoke, False)
        End With
    End Sub

    ''' <summary>
    ''' Any exception from the editor is shown as an information message instead of propagating.
    ''' </summary>
    Private Sub menuOutputProperties_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ThirdMenuItem2.Click
        Try
            ReportPrinting.ReportState.CurrentProject.EditProjectInfo(False, False, True, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
#End Region

#Region "Edit/New/Analyse"
    ''' <summary>
    ''' Recalculates before showing the charts, so they reflect the current inputs.
    ''' </summary>
    Private Sub tsbParameterCharts_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Call CalculatePiles(False)
        ShowPileCharts()
    End Sub

    ''' <summary>
    ''' Index 0 clears and disables the name box and resets both selectors to index 0. Any other
    ''' index enables them and moves both selectors to index 1.
    ''' </summary>
    Private Sub PileComboBox_SelectedIndexChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles PileComboBox.SelectedIndexChanged
        If Me.GetPileComboBox().SelectedIndex = 0 Then
            Me.GetPileNameBox().Text = ""
            Me.GetPileNameBox().Enabled = False
            Me.GetPileSelector().SelectedIndex = 0
            Me.GetPileSelector().Enabled = False
            Me.GetTypeSelector().SelectedIndex = 0
            Me.GetTypeSelector().Enabled = False
        Else
            Me.GetPileNameBox().Enabled = True
            Me.GetPileSelector().SelectedIndex = 1
            Me.GetPileSelector().Enabled = True
            Me.GetTypeSelector().SelectedIndex = 1
            Me.GetTypeSelector().Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' This handler and PileComboBox_SelectedIndexChanged both write the type selector, so
    ''' whichever event fires last decides its index and enabled state.
    ''' </summary>
    Private Sub cmbShaftInstallType_SelectedIndexChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmbShaftInstallType.SelectedIndexChanged
        If Me.cmbShaftInstallType.SelectedIndex = 0 Then
            Me.GetTypeSelector().SelectedIndex = 0
            Me.GetTypeSelector().Enabled = False
        Else
            Me.GetTypeSelector().SelectedIndex = 1
            Me.GetTypeSelector().Enabled = True
        End If
    End Sub


#End Region

End Class
