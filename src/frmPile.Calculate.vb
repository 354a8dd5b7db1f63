' Checks the pile form's inputs, turns the soil grid into a layer list, copies the form settings
' into a new analysis object, then steps a depth from the minimum to the maximum length and
' records results at each step. ValidateInput must run first, since CalculatePiles exits when it
' fails. Both methods share ReportState: ReportName collects the validation text, while ReportRows
' and PrintItems receive the layers and the per-depth results. LoadResults is called at the end
' only when bolShow is set.
Imports EarthPressure
Imports EarthPressure.AnalysisGlobals
Imports ReportPrinting

Partial Public Class frmPile
    Inherits System.Windows.Forms.Form


#Region "Calculate"

    ''' <summary>
    ''' Uses ReportState.ReportName as a text buffer, appending a looked-up string for each failed
    ''' check. It returns True only when the finished text does not contain lookup string 14536.
    ''' Otherwise it shows the text in a frmVerifyError dialog and returns False.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        ReportState.ReportName = StringTable.StringLookup.GetString(13038)

        If ReportState.CurrentProject.JobTitle.Trim = "" Or ReportState.CurrentProject.Client.Trim = "" Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13088)
            ' A blank job title or client opens the project info editor before the other checks
            ' run.
            ReportState.CurrentProject.EditProjectInfo(True, False, True, False)
        End If

        'Remark empty rows
        Dim X As Short = GetPileGrid.Rows.Count
        Dim i As Integer
        Dim j As Integer
        ' Each outer pass removes at most one row whose column 13182 is Nothing or blank, then
        ' exits the inner scan so indexes are not used after a removal. The outer loop runs X - 1
        ' times, where X is the starting row count, which covers every such row. Row 0 is never
        ' checked.
        For i = 1 To X - 1
            For j = 1 To GetPileGrid.Rows.Count - 1
                If GetPileGrid.Rows(j)(StringTable.StringLookup.GetString(13182)) Is Nothing Then
                    GetPileGrid.Rows.Remove(j)
                    Exit For
                ElseIf GetPileGrid.Rows(j)(StringTable.StringLookup.GetString(13182)).ToString.Trim = "" Then
                    GetPileGrid.Rows.Remove(j)
                    Exit For
                End If
            Next
        Next

        ' Reassigning the buffer here drops anything appended for the project info above.
        ReportState.ReportName = StringTable.StringLookup.GetString(13198)
        If Val(txtLmin.Text) < 0 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13256)
        End If
        ' Lmax must be positive and no deeper than the column 14916 value in the row at Count - 2.
        If Val(txtLmax.Text) <= 0 Or Val(txtLmax.Text) > Val(GetPileGrid.Rows(GetPileGrid.Rows.Count - 2).Item(StringTable.StringLookup.GetString(14916))) Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13324)
        End If
        ' A step count below 1 is replaced with 100 rather than reported, so CalculatePiles never
        ' divides by a zero step count.
        If Val(txtLsteps.Text) < 1 Then
            txtLsteps.Text = 100
        End If
        If Val(txtFSb.Text) < 1 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13466)
        End If
        If Val(txtFSs.Text) < 1 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13564)
        End If

        ReportState.ReportName += StringTable.StringLookup.GetString(13672)
        ' Both lengths being zero adds its own message, on top of any message from the Lmax check.
        If Val(txtLmin.Text) = 0 And Val(txtLmax.Text) = 0 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13730)
        End If
        If Val(txtDia_Top.Text) <= 0 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13810)
        End If
        If Val(txtDia_Bottom.Text) <= 0 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(13908)
        End If
        If Val(txtBellRatio.Text) < 1 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(14012)
        End If

        ReportState.ReportName += StringTable.StringLookup.GetString(14104)
        If Val(txtShaftUnitWeight.Text) <= 0 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(14162)
        End If
        If Val(txtShaftEs.Text) <= 0 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(14264)
        End If
        ReportState.ReportName += StringTable.StringLookup.GetString(14390)


        If chkGWT.Checked And Val(txtGWT.Text) < 0 Then
            ReportState.ReportName += StringTable.StringLookup.GetString(14440)
        End If

        ' With the marker absent, the closing strings are appended and no dialog is shown.
        If Not ReportState.ReportName.Contains(StringTable.StringLookup.GetString(14536)) Then
            ReportState.ReportName += StringTable.StringLookup.GetString(14542)
            ReportState.ReportName += StringTable.StringLookup.GetString(14606)
            Return True
        Else
            ReportState.ReportName += StringTable.StringLookup.GetString(14680)
            ReportState.ReportName += StringTable.StringLookup.GetString(14744)
            Dim frm As New frmVerifyError
            frm.VerifyTextBox.Text = ReportState.ReportName
            frm.OkButton.Select()
            frm.ShowDialog()
            Return False
        End If
    End Function

    ''' <summary>
    ''' A failed validation exits before the cursor changes or any ReportState lists are replaced.
    ''' </summary>
    Private Sub CalculatePiles(Optional ByVal bolShow As Boolean = True)
        If ValidateInput() = False Then Exit Sub
        ReportState.ReportOptions = New WallAnalysis

        Me.Cursor = Cursors.WaitCursor

        'Calculate the location of output
        Dim i As Integer
        Dim D1 As Single = Val(txtLmin.Text)
        Dim D2 As Single = Val(txtLmax.Text)
        ' For example, Lmin 5, Lmax 25 and 100 steps give QStep = 0.2.
        Dim QStep As Single = (D2 - D1) / Val(txtLsteps.Text)

        ' A VB array bound is the upper index, so this holds steps + 1 entries. That matches the
        ' depths from D1 to D2 inclusive, e.g. 101 entries for 100 steps. Equal depths give one
        ' entry, at that depth.
        ReportState.PrintItems = New SoilProperties(IIf(QStep = 0, 0, CInt(Val(txtLsteps.Text)))) {}
        ReportState.ReportRows = New List(Of SoilLayer)
        Dim tkNewItem As SoilLayer
        ' Rows with zero in this column are skipped; LayerNumber counts only the layers kept.
        For i = 1 To GetPileGrid.Rows.Count - 1 'Layer depth should be ordered with asending order
            If Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14892))) = 0 Then Continue For
            tkNewItem = New SoilLayer
            With tkNewItem
                .LayerNumber = ReportState.ReportRows.Count + 1 'position in the layer list
                .LayerName = GetPileGrid.Rows(i)(1)
                .WeightFactor = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14814)))
                .SoilGroup = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14820)))
                .SurchargeType = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14828)))
                .Offset = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14836)))
                .Cohesion = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14844)))
                .FrictionAngle = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14852)))
                .LayerModulus = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14860)))
                .ShearRatio = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14868)))

                ' Column 14878 text starting with lookup string 14886 makes the layer Granular;
                ' any other text makes it Excluded.
                If ((GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14878))).ToString.StartsWith(StringTable.StringLookup.GetString(14886))) Then
                    .SoilType = LoadType.Granular
                Else
                    .SoilType = LoadType.Excluded
                End If
                .Thickness = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14892)))
                .UnitWeight = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14900)))
                ' Column 14916 holds the layer's bottom depth, so a bottom of 6 with a thickness
                ' of 2 gives a top of 4.
                .TopDepth = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14916))) - .Thickness
                .BottomDepth = Val(GetPileGrid.Rows(i)(StringTable.StringLookup.GetString(14916)))
                ' After the loop, this holds the bottom depth of the last kept layer.
                ReportState.ZoomFactor = .BottomDepth
            End With
            ReportState.ReportRows.Add(tkNewItem)

            With ReportState.ReportOptions
                ' The grid is kept as rows ended by "|" with cells joined by ",", as f_LoadFromFile reads it.
                .ReportTitle += String.Join(",", Enumerable.Range(1, GetPileGrid.Cols.Count - 2).Select(Function(c) CStr(GetPileGrid.Rows(i)(c)))) & "|"
            End With
        Next
        ' The global unit mode is set to SI before any settings or results are read.
        AnalysisGlobals.Units = CalculationMode.SI
        With ReportState.ReportOptions
            .Project = ReportState.CurrentProject
            .Settings.Parameters.UseLateralLimit = chkBell.Checked
            .Settings.Parameters.UseInclination = chkIsPipe.Checked
            .Settings.Parameters.FirstFactor = Val(txtLmin.Text)
            .Settings.Parameters.SecondFactor = Val(txtLmax.Text)
            .Settings.Parameters.ThirdFactor = Val(txtMaximumStructuralCapacity.Text)
            .Settings.Parameters.FourthFactor = Val(txtMinimumCapacity.Text)
            .Settings.Parameters.FifthFactor = Val(txtMaximumSettlement.Text)
            .DesignMethod = (GetPileComboBox.SelectedIndex + 1)
            .Profile.Layers = ReportState.ReportRows
            .Profile.Water.Level = Val(txtGWT.Text)
            .Profile.Water.HasWaterTable = chkGWT.Checked
            .Section.TopWidth = Val(txtDia_Top.Text)
            .Section.BottomWidth = Val(txtDia_Bottom.Text)
            ' For a pipe, the txtt value is divided by 100, so 5 becomes 0.05; otherwise the cover
            ' is 0.
            .Section.Cover = IIf(chkIsPipe.Checked, Val(txtt.Text) / 100, 0)
            .Material.MaterialName = (cmbMaterial.SelectedIndex)
            .Material.UnitWeight = Val(txtShaftUnitWeight.Text)
            .Material.SaturatedUnitWeight = Val(txtShaftEs.Text)
            .UseMaximumPressure = chkLimitEnd.Checked
            .UseLimitingState = chkLimitSkin.Checked
            .WallCondition = cmbShaftInstallType.SelectedIndex + 1
            .Spacing.AlongSpacing = Val(txtFSb.Text)
            .Spacing.AcrossSpacing = Val(txtFSs.Text)
            ' The bell ratio is used only when the bell box is checked. ValidateInput still
            ' requires it to be at least 1 in either case.
            .LoadFactor = IIf(chkBell.Checked, Val(txtBellRatio.Text), 1)

            .Settings.SoilGroupSetting = PileOption.Standard
            ' Only analysis method index 0 sets these two standards, and only that index computes
            ' pressures in the depth loop.
            If cmbAnalysisMethod.SelectedIndex = 0 Then
                .Settings.Standard = LevelCode.EndBearing
                .Settings.StandardCase = LevelCode.SkinFriction
            End If
        End With
        ' Starting at -1 makes the first increment write PrintItems(0).
        Dim iCount As Integer = -1
        ' The extra half step absorbs Single rounding so the final depth D2 is still reached. With
        ' 0 to 10 by 0.1, iCount runs 0 to 100. Equal depths step by 1, so the loop runs once.
        For CurrentY As Single = D1 To D2 + QStep / 2 Step IIf(QStep = 0, 1, QStep)
            iCount += 1
            ' The height is set through the type rather than the instance, before this depth's
            ' results are read from ReportOptions.
            WallAnalysis.WallHeight = CurrentY
            With ReportState.PrintItems(iCount)
                .PropertyOne = CurrentY
                .PropertyTwo = ReportState.ReportOptions.ComputeSkinFriction
                .PropertyThree = ReportState.ReportOptions.ComputeEndBearing
                .PropertyFour = ReportState.ReportOptions.SelfWeight
                .PropertyFive = ReportState.ReportOptions.TotalForce

                .PropertySix = ReportState.ReportOptions.Coefficients.PassiveCoefficient
                .PropertySeven = ReportState.ReportOptions.Coefficients.ActiveCoefficient
                .PropertyEight = ReportState.ReportOptions.Coefficients.CoefficientAtDepth

                ' The offset comes from the layer found at the current depth; a zero offset is
                ' stored as -99999.
                .PropertyNine = ReportState.ReportOptions.Profile.LayerAt(CurrentY).Offset

                If .PropertyNine = 0 Then
                    .PropertyNine = -99999
                End If
                If cmbAnalysisMethod.SelectedIndex = 0 Then
                    ' Pressures are computed at each depth before the four components are read, so
                    ' they match this depth. For other methods, PropertyTen to PropertyThirteen
                    ' are not assigned.
                    ReportState.ReportOptions.ComputePressures(OutputFormat.Smooth)
                    .PropertyTen = ReportState.ReportOptions.Pressures.ActiveComponent
                    .PropertyEleven = ReportState.ReportOptions.Pressures.SurchargeComponent
                    .PropertyTwelve = ReportState.ReportOptions.Pressures.ReactionComponent
                    .PropertyThirteen = ReportState.ReportOptions.Pressures.TotalPressure
                End If
            End With
        Next

        ' The cursor is restored only on this path, after the loop. The results view opens only
        ' when bolShow is True.
        Me.Cursor = Cursors.Default
        If bolShow Then LoadResults()
    End Sub

#End Region
End Class
