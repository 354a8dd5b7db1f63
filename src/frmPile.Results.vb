' Turns the per-depth results in ReportState.PrintItems into charts and grids on two modal
' dialogs, and resets the form's inputs on request. ShowPileCharts feeds four factor charts on a
' new frmOtherParams. LoadResults fills the bearing and settlement grids and three charts on a new
' frmResults, then shades limit bands through AddAlarmZone. Both use each item's PropertyOne as
' the Y value, so every series shares one depth axis. Both also add a mudline marker when
' ExistingGround is selected. ResetInputs restores the default entries and a fresh project, and
' ClearResults replaces the stored results with empty ones.
Imports C1.Win.C1Chart
Imports ReportPrinting

Partial Public Class frmPile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the four factor charts in a new setup dialog with one point per print item, limits Y
    ''' to the depth range in txtLmin and txtLmax, and shows it modally. Any error is shown
    ''' in a message box.
    ''' </summary>
    Private Sub ShowPileCharts()
        Dim frmSetup As New frmOtherParams

        Try
            With frmSetup
                ' Hole = -99999 makes the chart skip points with that value. Val returns 0 for
                ' empty text, so a blank txtLmin gives an axis minimum of 0, and Val("12m") gives
                ' 12.
                With .GetChNq()
                    .ChartGroups(0).ChartData(0).X.Clear()
                    .ChartGroups(0).ChartData(0).Y.Clear()
                    .ChartGroups(0).ChartData.Hole = -99999
                    .ChartArea.AxisY.Min = Val(Me.txtLmin.Text)
                    .ChartArea.AxisY.Max = Val(Me.txtLmax.Text)
                End With
                With .GetChNc()
                    .ChartGroups(0).ChartData(0).X.Clear()
                    .ChartGroups(0).ChartData(0).Y.Clear()
                    .ChartGroups(0).ChartData.Hole = -99999
                    ' Only the Nc chart also pins its X axis to start at 0; the other three keep
                    ' their own X settings.
                    .ChartArea.AxisX.Min = 0
                    .ChartArea.AxisY.Min = Val(Me.txtLmin.Text)
                    .ChartArea.AxisY.Max = Val(Me.txtLmax.Text)
                End With
                With .GetChCa()
                    .ChartGroups(0).ChartData(0).X.Clear()
                    .ChartGroups(0).ChartData(0).Y.Clear()
                    .ChartGroups(0).ChartData.Hole = -99999
                    .ChartArea.AxisY.Min = Val(Me.txtLmin.Text)
                    .ChartArea.AxisY.Max = Val(Me.txtLmax.Text)
                End With
                With .GetChKsTan()
                    .ChartGroups(0).ChartData(0).X.Clear()
                    .ChartGroups(0).ChartData(0).Y.Clear()
                    .ChartGroups(0).ChartData.Hole = -99999
                    .ChartArea.AxisY.Min = Val(Me.txtLmin.Text)
                    .ChartArea.AxisY.Max = Val(Me.txtLmax.Text)
                End With
                ' X and Y are appended in the same pass, so X(i) and Y(i) always come from the
                ' same item. The X values differ by chart: PropertyEight for Nq, PropertyNine for
                ' Nc, PropertySix for Ca and PropertySeven for KsTan.
                For i = 0 To ReportState.PrintItems.Length - 1
                    frmSetup.GetChNq().ChartGroups(0).ChartData(0).Y.Add(ReportState.PrintItems(i).PropertyOne)
                    frmSetup.GetChNc().ChartGroups(0).ChartData(0).Y.Add(ReportState.PrintItems(i).PropertyOne)
                    frmSetup.GetChCa().ChartGroups(0).ChartData(0).Y.Add(ReportState.PrintItems(i).PropertyOne)
                    frmSetup.GetChKsTan().ChartGroups(0).ChartData(0).Y.Add(ReportState.PrintItems(i).PropertyOne)
                    frmSetup.GetChNc().ChartGroups(0).ChartData(0).X.Add(ReportState.PrintItems(i).PropertyNine)
                    frmSetup.GetChNq().ChartGroups(0).ChartData(0).X.Add(ReportState.PrintItems(i).PropertyEight)
                    frmSetup.GetChCa().ChartGroups(0).ChartData(0).X.Add(ReportState.PrintItems(i).PropertySix)
                    frmSetup.GetChKsTan().ChartGroups(0).ChartData(0).X.Add(ReportState.PrintItems(i).PropertySeven)
                Next

                ' In this dialog the mudline marker goes on the Nq chart only.
                If ReportState.ReportOptions.gPileRuns.ExistingGround.Selected = True Then
                    ' NumericValue places the arrow and its grid line at the mudline depth on the
                    ' Y axis.
                    Dim al As ValueLabel = frmSetup.GetChNq().ChartArea.AxisY.ValueLabels.AddNewLabel()

                    With al
                        .Appearance = ValueLabelAppearanceEnum.ArrowMarker
                        .BackColor = System.Drawing.Color.Transparent
                        .Text = "Mudline"
                        .Color = System.Drawing.Color.FromArgb(255, 125, 167, 215)
                        .GridLine = True
                        .Moveable = False
                        .NumericValue = ReportState.ReportOptions.gPileRuns.ExistingGround.PileMudline
                        .MarkerSize = 10
                    End With
                End If

                .ShowDialog()
                ' Dispose runs only after the modal dialog closes, so the dialog is not used after
                ' this point.
                .Dispose()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' ic1 and ic0 hold the divisors read from txtFSs and txtFSb. kcps carries the previous row's
    ''' PropertyTwo for the incremental column and starts at 0. cpsMax holds the largest
    ''' PropertyThirteen value after scaling by 1000, which later sizes the settlement X axis.
    ''' </summary>
    Private Sub LoadResults()
        Dim frmTables As New frmResults
        Dim ic1 As Single
        Dim ic0 As Single
        Dim index As Integer
        Dim kcps As Single
        Dim cpsMax As Single

        Try
            With frmTables
                ' Truncating both grids to their leading rows makes the data rows start right
                ' below them. The bearing grid keeps one row and the settlement grid keeps two.
                .GetBearingGrid().Rows.Count = 1
                .GetSettlementGrid().Rows.Count = 2
                .GetBearingGrid().Styles.Editor.WordWrap = True
                .GetBearingGrid().Styles.Fixed.WordWrap = True
                Dim ser As New ChartDataSeries
                ' The series are created in a fixed order, and the loop below addresses them by
                ' index: 0 is fed PropertyTwo/ic1, 1 is fed PropertyThree/ic0 and 2 is fed
                ' PropertyFour. Reordering these blocks would mismatch data and labels.
                With .GetPileChart().ChartGroups(0)
                    .ChartData.SeriesList.Clear()
                    frmTables.GetPileChart().ChartArea.PlotArea.AlarmZones.Clear()
                    ser = CType(.ChartData.SeriesList.AddNewSeries, ChartDataSeries)
                    ser.LineStyle.Color = System.Drawing.Color.Goldenrod
                    ser.Label = "CPT Qc"
                    ser.SymbolStyle.Shape = SymbolShapeEnum.None
                    ser.LineStyle.Thickness = 2
                    ser.LineStyle.Pattern = LinePatternEnum.Solid
                    ' The New instance is replaced at once by the series that AddNewSeries
                    ' returns; only that returned series is part of the chart.
                    ser = New ChartDataSeries
                    ser = CType(.ChartData.SeriesList.AddNewSeries, ChartDataSeries)
                    ser.LineStyle.Color = System.Drawing.Color.Navy
                    ser.Label = "Wtd. Sleeve Friction"
                    ser.SymbolStyle.Shape = SymbolShapeEnum.None
                    ser.LineStyle.Thickness = 2
                    ser.LineStyle.Pattern = LinePatternEnum.LongDash
                    ser = New ChartDataSeries
                    ser = CType(.ChartData.SeriesList.AddNewSeries, ChartDataSeries)
                    ser.LineStyle.Color = System.Drawing.Color.Black
                    ser.Label = "Wtd. Soil Resistance"
                    ser.SymbolStyle.Shape = SymbolShapeEnum.None
                    ser.LineStyle.Thickness = 2
                    ser.LineStyle.Pattern = LinePatternEnum.Dot
                End With
                ' The second chart gets a single series, fed PropertyFive in the loop.
                With .GetPallChart().ChartGroups(0)
                    .ChartData.SeriesList.Clear()
                    frmTables.GetPallChart().ChartArea.PlotArea.AlarmZones.Clear()
                    ser = New ChartDataSeries
                    ser = CType(.ChartData.SeriesList.AddNewSeries, ChartDataSeries)
                    ser.LineStyle.Color = System.Drawing.Color.DarkGreen
                    ser.Label = "CPT Qc"
                    ser.SymbolStyle.Shape = SymbolShapeEnum.None
                    ser.LineStyle.Thickness = 2
                    ser.LineStyle.Pattern = LinePatternEnum.None
                End With
                ' The settlement chart's four series are not recreated here. They must already
                ' exist at indexes 0 to 3, and they receive PropertyTen through PropertyThirteen.
                With .GetSettlementChart()
                    For i = 0 To 3  'Clear required for reentry
                        .ChartGroups(0).ChartData(i).X.Clear()
                        .ChartGroups(0).ChartData(i).Y.Clear()
                    Next
                    .ChartArea.PlotArea.AlarmZones.Clear()
                End With

                ' Val gives 0 for empty or non-numeric text. Single division by 0 yields infinity
                ' or NaN instead of raising, so a blank factor of safety shows up in the results
                ' rather than as an error.
                ic1 = Val(Me.txtFSs.Text)
                ic0 = Val(Me.txtFSb.Text)

                For index = 0 To ReportState.PrintItems.Length - 1
                    With ReportState.PrintItems(index)
                        frmTables.GetBearingGrid().Rows.Add()

                        ' Columns are addressed by the text from StringTable lookups, and each
                        ' value goes into the row just added at the end of the grid.
                        frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(StringTable.StringLookup.GetString(15102)) = Math.Round(.PropertyOne, 2)     ' depth
                        frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(StringTable.StringLookup.GetString(15108)) = Math.Round(.PropertyThree / ic0, 2)
                        frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(StringTable.StringLookup.GetString(15116)) = Math.Round(.PropertyFour, 2)
                        frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(StringTable.StringLookup.GetString(15122)) = Math.Round(.PropertyFive, 2)
                        ' Replaces PropertyTwo with 0 unless it lies strictly between the Single
                        ' limits. This catches both infinities and NaN, because every comparison
                        ' with NaN is false. The change is written into the stored item, so the
                        ' next row's difference reads the zeroed value.
                        If Not (.PropertyTwo < Single.MaxValue And .PropertyTwo > Single.MinValue) Then .PropertyTwo = 0
                        ' Method index 0 shows both the per-step increment and the running value.
                        ' With PropertyTwo of 30 then 45 and ic1 = 3, the increment column gives
                        ' 10 then 5 and the total column gives 10 then 15. The first row's
                        ' increment equals its total because kcps starts at 0.
                        If Me.cmbAnalysisMethod.SelectedIndex = 0 Then
                            frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(StringTable.StringLookup.GetString(15132)) = Math.Round((.PropertyTwo - kcps) / ic1, 3)
                            frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(StringTable.StringLookup.GetString(15142)) = Math.Round(.PropertyTwo / ic1, 2)
                            frmTables.GetPileChart().ChartGroups(0).ChartData(0).X.Add(.PropertyTwo / ic1)
                            kcps = .PropertyTwo
                        Else
                            ' In the other methods the total goes to column index 2. The increment
                            ' column is filled from the second row on, using the previous item
                            ' directly instead of kcps.
                            frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(2) = Math.Round(.PropertyTwo / ic1, 2)
                            If index > 0 Then
                                frmTables.GetBearingGrid().Rows(frmTables.GetBearingGrid().Rows.Count - 1).Item(StringTable.StringLookup.GetString(15150)) = Math.Round((.PropertyTwo - ReportState.PrintItems(index - 1).PropertyTwo) / ic1, 2)
                            End If
                            frmTables.GetPileChart().ChartGroups(0).ChartData(0).X.Add(.PropertyTwo / ic1)
                        End If

                        frmTables.GetPileChart().ChartGroups(0).ChartData(0).Y.Add(.PropertyOne)

                        frmTables.GetPileChart().ChartGroups(0).ChartData(1).X.Add(.PropertyThree / ic0)
                        frmTables.GetPileChart().ChartGroups(0).ChartData(1).Y.Add(.PropertyOne)

                        frmTables.GetPileChart().ChartGroups(0).ChartData(2).X.Add(.PropertyFour)
                        frmTables.GetPileChart().ChartGroups(0).ChartData(2).Y.Add(.PropertyOne)

                        frmTables.GetPallChart().ChartGroups(0).ChartData(0).X.Add(.PropertyFive)
                        frmTables.GetPallChart().ChartGroups(0).ChartData(0).Y.Add(.PropertyOne)

                        frmTables.GetSettlementGrid().Rows.Add()
                        frmTables.GetSettlementGrid().Rows(frmTables.GetSettlementGrid().Rows.Count - 1)(StringTable.StringLookup.GetString(15160)) = Math.Round(.PropertyOne, 2)
                        ' The four settlement values are scaled by 1000 for both the grid and the
                        ' chart. cpsMax compares the value rounded to one decimal, and because it
                        ' starts at 0, negative values never raise it.
                        frmTables.GetSettlementGrid().Rows(frmTables.GetSettlementGrid().Rows.Count - 1)(StringTable.StringLookup.GetString(15166)) = Math.Round(.PropertyTen * 1000, 2)
                        frmTables.GetSettlementGrid().Rows(frmTables.GetSettlementGrid().Rows.Count - 1)(StringTable.StringLookup.GetString(15174)) = Math.Round(.PropertyEleven * 1000, 2)
                        frmTables.GetSettlementGrid().Rows(frmTables.GetSettlementGrid().Rows.Count - 1)(StringTable.StringLookup.GetString(15182)) = Math.Round(.PropertyTwelve * 1000, 2)
                        frmTables.GetSettlementGrid().Rows(frmTables.GetSettlementGrid().Rows.Count - 1)(StringTable.StringLookup.GetString(15190)) = Math.Round(.PropertyThirteen * 1000, 2)
                        If Math.Round(.PropertyThirteen * 1000, 1) > cpsMax Then cpsMax = CSng(Math.Round(.PropertyThirteen * 1000, 1))

                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(0).X.Add(.PropertyTen * 1000)
                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(0).Y.Add(.PropertyOne)
                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(1).X.Add(.PropertyEleven * 1000)
                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(1).Y.Add(.PropertyOne)
                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(2).X.Add(.PropertyTwelve * 1000)
                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(2).Y.Add(.PropertyOne)
                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(3).X.Add(.PropertyThirteen * 1000)
                        frmTables.GetSettlementChart().ChartGroups(0).ChartData(3).Y.Add(.PropertyOne)
                    End With
                Next
                ' Lets the dialog process pending window messages before the axes and legends are
                ' set up.
                Application.DoEvents()
                With frmTables.GetPileChart()
                    .Legend.Visible = True
                    .Legend.Compass = CompassEnum.North
                    ' Removes any value labels already present before the mudline label is added.
                    ' Mixed annotation shows value labels together with the regular axis numbers.
                    .ChartArea.AxisY.ValueLabels.Clear()
                    .ChartArea.AxisY.AnnoMethod = AnnotationMethodEnum.Mixed
                End With
                With frmTables.GetPallChart()
                    .Legend.Visible = True
                    .Legend.Compass = CompassEnum.North
                    .ChartArea.AxisY.ValueLabels.Clear()
                    .ChartArea.AxisY.AnnoMethod = AnnotationMethodEnum.Mixed
                End With
                With frmTables.GetSettlementChart()
                    .Legend.Visible = True
                    .Legend.Compass = CompassEnum.North
                    ' Rounds the axis end down to a multiple of 50, adds 50 and caps the input at
                    ' 1000. A cpsMax of 123.4 gives Int(2.468)*50+50 = 150. A cpsMax of 1200 gives
                    ' 1050, and no positive values give 50.
                    .ChartArea.AxisX.Max = Int(Math.Min(1000, cpsMax) / 50) * 50 + 50
                    .ChartArea.AxisY.ValueLabels.Clear()
                    .ChartArea.AxisY.AnnoMethod = AnnotationMethodEnum.Mixed
                End With

                ' Here the mudline marker is added to all three result charts, each with identical
                ' styling.
                If ReportState.ReportOptions.gPileRuns.ExistingGround.Selected = True Then
                    Dim bl As ValueLabel = frmTables.GetPileChart().ChartArea.AxisY.ValueLabels.AddNewLabel()
                    With bl
                        .Appearance = ValueLabelAppearanceEnum.ArrowMarker
                        .BackColor = System.Drawing.Color.Transparent
                        .Text = "Mudline"
                        .Color = System.Drawing.Color.FromArgb(255, 125, 167, 215)
                        .GridLine = True
                        .Moveable = False
                        .NumericValue = ReportState.ReportOptions.gPileRuns.ExistingGround.PileMudline
                        .MarkerSize = 10
                    End With
                    Dim dl As ValueLabel = frmTables.GetSettlementChart().ChartArea.AxisY.ValueLabels.AddNewLabel()
                    With dl
                        .Appearance = ValueLabelAppearanceEnum.ArrowMarker
                        .BackColor = System.Drawing.Color.Transparent
                        .Text = "Mudline"
                        .Color = System.Drawing.Color.FromArgb(255, 125, 167, 215)
                        .GridLine = True
                        .Moveable = False
                        .NumericValue = ReportState.ReportOptions.gPileRuns.ExistingGround.PileMudline
                        .MarkerSize = 10
                    End With
                    Dim cl As ValueLabel = frmTables.GetPallChart().ChartArea.AxisY.ValueLabels.AddNewLabel()
                    With cl
                        .Appearance = ValueLabelAppearanceEnum.ArrowMarker
                        .BackColor = System.Drawing.Color.Transparent
                        .Text = "Mudline"
                        .Color = System.Drawing.Color.FromArgb(255, 125, 167, 215)
                        .GridLine = True
                        .Moveable = False
                        .NumericValue = ReportState.ReportOptions.gPileRuns.ExistingGround.PileMudline
                        .MarkerSize = 10
                    End With
                End If
                Dim chart As C1Chart
                ' Each limit field is optional, and an empty field adds no zone. The settlement
                ' band runs from the entered maximum out to 100000.
                If Me.txtMaximumSettlement.Text <> "" Then
                    chart = frmTables.GetSettlementChart()
                    AddAlarmZone(chart, System.Drawing.Color.DarkRed, Val(Me.txtMaximumSettlement.Text), 100000)
                    frmTables.SetSettlementChart(chart)
                End If
                If Me.txtMaximumStructuralCapacity.Text <> "" Then
                    chart = frmTables.GetPallChart()
                    ' The red band for structural capacity is added before the green one, so both
                    ' can sit on the same chart.
                    AddAlarmZone(chart, System.Drawing.Color.DarkRed, Val(Me.txtMaximumStructuralCapacity.Text), 100000)
                    frmTables.SetPallChart(chart)
                End If

                If Me.txtMinimumCapacity.Text <> "" Then
                    chart = frmTables.GetPallChart()
                    ' The green band runs from the minimum capacity to the structural maximum when
                    ' one is entered. Otherwise it passes -99999, which AddAlarmZone replaces with
                    ' the axis X maximum. IIf evaluates both branches, which is harmless here
                    ' because Val of empty text is 0.
                    AddAlarmZone(chart, System.Drawing.Color.DarkGreen, Val(Me.txtMinimumCapacity.Text), IIf(Me.txtMaximumStructuralCapacity.Text <> "", Val(Me.txtMaximumStructuralCapacity.Text), -99999))
                    frmTables.SetPallChart(chart)
                    'cwl needs to be below deadload line
                End If

                frmTables.ShowDialog()
                frmTables.Dispose()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Near and Far set the band along X, while Lower 0 and Upper 1000 set its vertical span.
    ''' -99999 marks an omitted Y1, so a caller passing exactly -99999 also gets the axis maximum.
    ''' The maximum is read when the call is made. Alpha 100 of 255 keeps the data visible through
    ''' the band.
    ''' </summary>
    Private Sub AddAlarmZone(ByRef chart As C1Chart, ByVal linecolor As System.Drawing.Color, Optional ByVal y As Single = -99999, Optional ByVal Y1 As Single = -99999)
        Dim c1Alarm As New AlarmZone
        If Y1 = -99999 Then Y1 = CSng(chart.ChartArea.AxisX.Max)
        With c1Alarm
            ' Only the RGB parts of linecolor are kept; its own alpha is replaced.
            .BackColor = System.Drawing.Color.FromArgb(100, linecolor.R, linecolor.G, linecolor.B)
            .LowerExtent = 0
            .UpperExtent = 1000
            .NearExtent = y
            .FarExtent = Y1
            .Visible = True
        End With
        chart.ChartArea.PlotArea.AlarmZones.Add(c1Alarm)
    End Sub
    ''' <summary>
    ''' The bell ratio box and its label follow the checkbox, and focus moves to the box only when
    ''' the box becomes enabled.
    ''' </summary>
    Private Sub chkBell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBell.CheckedChanged
        Me.txtBellRatio.Enabled = Me.chkBell.Checked
        Me.GetLabel7().Visible = Me.chkBell.Checked
        If Me.chkBell.Checked = True Then
            Me.txtBellRatio.Select()
        End If
    End Sub
    ''' <summary>
    ''' Focus moves to the water table box only when it is enabled. The error handler that follows
    ''' covers only the schematic redraw.
    ''' </summary>
    Private Sub chkGWT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGWT.CheckedChanged
        Me.txtGWT.Enabled = Me.chkGWT.Checked
        If Me.txtGWT.Enabled = True Then
            Me.txtGWT.Select()
        End If
        On Error Resume Next
        'Preset the graphics scale
        Dim schematic As Graphics = Me.GetPictureBox().CreateGraphics
        ' Redraws the schematic with a temporary Graphics from the picture box, which is disposed
        ' right after the call.
        Me.subPaintSchem(schematic)
        schematic.Dispose()
    End Sub
    Private Sub ResetInputs() Handles NinthMenuItem.Click
        ' When _defaultsApplied is True the menu click does nothing at all, with no prompt.
        If _defaultsApplied = False Then
            ' Yes runs ClearResults and then resets the fields. No skips ClearResults but
            ' still resets every field and the project. Only Cancel leaves everything untouched.
            Dim iret As Integer = MsgBox("Are you sure you want to erase all entry and calculations?", MsgBoxStyle.YesNoCancel, "")
            If iret = MsgBoxResult.Yes Then
                ClearResults()
            ElseIf iret = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            ' Numeric values assigned to Text are converted implicitly, so these boxes read "3"
            ' and "1.5".
            Me.txtFSb.Text = 3
            Me.txtFSs.Text = 3
            Me.cmbAnalysisMethod.SelectedIndex = 0
            Me.GetPileComboBox().SelectedIndex = 0
            Me.cmbShaftInstallType.SelectedIndex = 0
            Me.txtDia_Bottom.Text = ""
            Me.txtDia_Top.Text = ""
            Me.txtBellRatio.Text = 1.5
            Me.chkBell.Checked = False
            Me.txtLmin.Text = ""
            Me.txtLmax.Text = ""
            Me.txtLsteps.Text = ""
            Me.txtGWT.Text = ""
            Me.chkGWT.Checked = False
            ' Cuts the pile grid back to its first row, dropping every entered data row.
            Me.GetPileGrid().Rows.Count = 1

            ' The file name resets to a looked-up default text, which the status bar shows at
            ' once.
            _currentFileName = StringTable.StringLookup.GetString(15268)
            Me.GetStatusMessageLabel().Text = _currentFileName

            ' A new project object replaces the current one. No save is offered first.
            ReportState.CurrentProject = New JaldetiaTools.Project(False)
        End If
    End Sub

    Private Sub ClearResults()
        ' Erases the calculation results kept from the last run.
        ReportState.PrintItems = New EarthPressure.AnalysisGlobals.SoilProperties(0) {}
        ' PrintItems becomes a one-element array, because an upper bound of 0 means one slot. The
        ' loops in ShowPileCharts and LoadResults then run once over a default item instead of not
        ' at all.
        ReportState.ReportRows = New List(Of EarthPressure.AnalysisGlobals.SoilLayer)
        ReportState.ReportOptions = New EarthPressure.AnalysisGlobals.WallAnalysis
    End Sub
End Class
