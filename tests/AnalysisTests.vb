Imports EarthPressure.AnalysisGlobals

''' <summary>
''' The analysis rules the calculation rests on, checked against values worked out by hand.
''' </summary>
Public Class AnalysisTests

    Private Shared Function Layer(ByVal top As Single, ByVal bottom As Single, ByVal unitWeight As Single, ByVal phi As Single) As SoilLayer
        Return New SoilLayer With {.TopDepth = top, .BottomDepth = bottom, .Thickness = bottom - top, .UnitWeight = unitWeight,
                                   .FrictionAngle = phi, .SoilType = LoadType.Granular, .LayerNumber = 1}
    End Function

    ''' <summary>
    ''' A straight pile 1 m wide in one granular layer 0-20 m of 20 kN/m3, tip at 10 m.
    ''' </summary>
    Private Shared Function Pile(ByVal phi As Single, ByVal waterLevel As Single) As WallAnalysis
        Dim w As New WallAnalysis
        w.Profile.Layers.Add(Layer(0, 20, 20, phi))
        w.Profile.Water.HasWaterTable = waterLevel >= 0
        w.Profile.Water.Level = waterLevel
        w.Section.TopWidth = 1
        w.Section.BottomWidth = 1
        w.Spacing.AlongSpacing = 1
        w.Spacing.AcrossSpacing = 1
        w.WallCondition = WallAnalysis.PileLevel.Sand
        w.DesignMethod = CType(1, SectionShape)
        w.Material.UnitWeight = 25
        w.Material.SaturatedUnitWeight = 25000000
        w.UseLimitingState = False
        WallAnalysis.WallHeight = 10
        Units = CalculationMode.SI
        Return w
    End Function

    <Fact>
    Public Sub StressAtDepthSumsTheLayersAndTakesOffWaterBelowTheLevel()
        Dim profile As New SoilProfile
        profile.Layers.Add(Layer(0, 2, 18, 30))
        profile.Layers.Add(Layer(2, 5, 20, 30))
        Assert.Equal(56.0F, profile.StressAtDepth(3, True), 3)
        profile.Water.HasWaterTable = True
        profile.Water.Level = 2
        Assert.Equal(56.0F, profile.StressAtDepth(3, False), 3)
        Assert.Equal(56.0F - 9.78F, profile.StressAtDepth(3, True), 3)
        Assert.Equal(36.0F, profile.StressAtDepth(2, True), 3)
    End Sub

    <Fact>
    Public Sub AverageLayerWeighsByThickness()
        Dim profile As New SoilProfile
        profile.Layers.Add(Layer(0, 2, 18, 30))
        profile.Layers.Add(Layer(2, 5, 20, 35))
        Assert.Equal(33.0F, profile.AverageLayer.FrictionAngle, 3)
        Assert.Equal(19.2F, profile.AverageLayer.UnitWeight, 3)
        Assert.Equal(5.0F, profile.AverageLayer.BottomDepth)
        Assert.True(Single.IsNaN(New SoilProfile().AverageLayer.FrictionAngle))
    End Sub

    <Fact>
    Public Sub CoefficientsAreCappedAndFollowTheirCurves()
        Dim c As New WallAnalysis.EarthPressureCoefficients
        Units = CalculationMode.SI
        ' Sand tips: bored 0.45 N, driven N, both capped at 96.
        Assert.Equal(45.0F, c.PassiveCoefficientOf(100, PileType.Bored, WallAnalysis.PileLevel.Sand, PileOption.Standard), 3)
        Assert.Equal(96.0F, c.PassiveCoefficientOf(120, PileType.Driven, WallAnalysis.PileLevel.Sand, PileOption.Standard), 3)
        ' Gravel tips pass N through below 24.
        Assert.Equal(20.0F, c.PassiveCoefficientOf(20, PileType.Driven, WallAnalysis.PileLevel.Gravel, PileOption.First), 3)
        Assert.Equal(30.0F * (0.000005333333333F * 900 - 0.005333333333F * 30 + 1.15F), c.PassiveCoefficientOf(30, PileType.Driven, WallAnalysis.PileLevel.Gravel, PileOption.First), 3)
        Assert.Equal(0.0F, c.CoefficientByFriction(30, WallAnalysis.PileLevel.Sand))
        Assert.Equal(0.7F, c.CoefficientByFriction(40, WallAnalysis.PileLevel.Sand), 4)
        Assert.Equal(1.0F, c.CoefficientByFriction(24, WallAnalysis.PileLevel.Gravel))
        Assert.Equal(2.7F, c.CoefficientByFriction(45, WallAnalysis.PileLevel.Gravel), 4)
        ' (1 - sin 30) tan 30, and with OCR 4 in sand twice that times 0.75.
        Dim soil As SoilLayer = Layer(0, 1, 20, 30)
        Assert.Equal(0.288675F, c.RankineCoefficient(soil, WallAnalysis.PileLevel.Sand), 4)
        soil.ShearRatio = 4
        Assert.Equal(0.433013F, c.RankineCoefficient(soil, WallAnalysis.PileLevel.Sand), 4)
        ' Sand takes 3 off the angle before the curve; the value is kept in CoefficientAtDepth.
        Dim n As Single = c.ReactionModulus(33, WallAnalysis.PileLevel.Sand)
        Assert.Equal(-0.0003330270083 * 30 ^ 5 + 0.05322501529 * 30 ^ 4 - 3.350792319 * 30 ^ 3 + 104.509222 * 30 ^ 2 - 1617.904083 * 30 + 9963.726074, n, 1)
        Assert.Equal(n, c.CoefficientAtDepth)
    End Sub

    <Fact>
    Public Sub EndBearingCapsTheTotalStressOnlyWithUseMaximumPressure()
        ' Driven in granular soil: bottom area times the total stress at the tip (N times Nc is 0).
        Dim w As WallAnalysis = Pile(45, 0)
        w.Settings.Standard = ReportPrinting.ReportState.LevelCode.EndBearing
        w.DesignMethod = SectionShape.Driven
        ' The cap (effective stress at 20 widths, 204.4) lies above the total stress of 200: nothing is cut.
        w.UseMaximumPressure = True
        Assert.Equal(CSng(Math.PI / 4 * 200), w.ComputeEndBearing(), 2)
        ' phi 30 puts the cap at 5 widths: 100 - 48.9 = 51.1.
        w = Pile(30, 0)
        w.Settings.Standard = ReportPrinting.ReportState.LevelCode.EndBearing
        w.DesignMethod = SectionShape.Driven
        w.UseMaximumPressure = True
        Assert.Equal(CSng(Math.PI / 4 * 51.1), w.ComputeEndBearing(), 2)
        w.UseMaximumPressure = False
        Assert.Equal(CSng(Math.PI / 4 * 200), w.ComputeEndBearing(), 2)
        ' A tip below the last layer has no soil to bear on.
        WallAnalysis.WallHeight = 25
        Assert.Throws(Of InvalidOperationException)(Function() w.ComputeEndBearing())
    End Sub

    <Fact>
    Public Sub SkinFrictionIsSplitAtTheWaterLevel()
        Dim k As Double = (1 - Math.Sin(Math.PI / 6)) * Math.Tan(Math.PI / 6)
        Dim w As WallAnalysis = Pile(30, -1)
        w.Settings.StandardCase = ReportPrinting.ReportState.LevelCode.SkinFriction
        ' No water: perimeter times the stress at mid depth (100) times K times 10 m.
        Assert.Equal(CSng(Math.PI * 100 * k * 10), w.ComputeSkinFriction(), 1)
        ' Water at 4 m: 4 m at the stress of 2 m (40), 6 m at the stress of 7 m (140 - 3 x 9.78).
        w = Pile(30, 4)
        w.Settings.StandardCase = ReportPrinting.ReportState.LevelCode.SkinFriction
        Assert.Equal(CSng(Math.PI * k * (40 * 4 + (140 - 3 * 9.78) * 6)), w.ComputeSkinFriction(), 1)
        ' The other case computes no skin friction.
        w.Settings.StandardCase = ReportPrinting.ReportState.LevelCode.EndBearing
        Assert.Equal(0.0F, w.ComputeSkinFriction())
    End Sub

    <Fact>
    Public Sub SettlementPartsAndTotalForceComeFromTheLoads()
        Dim w As WallAnalysis = Pile(45, -1)
        w.Settings.Standard = ReportPrinting.ReportState.LevelCode.EndBearing
        w.DesignMethod = SectionShape.Driven
        w.Profile.Layers(0).Cohesion = 20000
        w.Profile.Layers(0).LayerModulus = 0.3
        Dim baseForce As Single = w.ComputeEndBearing()
        w.ComputeSkinFriction()
        w.ComputePressures(OutputFormat.Smooth)
        ' Shortening: base load times length over modulus and area; base: q B / Es (1 - nu^2) 0.88.
        Assert.Equal(CSng(200 * 10 / 25000000.0), w.Pressures.ActiveComponent, 6)
        Assert.Equal(CSng(200 / 20000.0 * 0.91 * 0.88), w.Pressures.SurchargeComponent, 5)
        Assert.Equal(0.0F, w.Pressures.ReactionComponent)
        Assert.Equal(w.Pressures.ActiveComponent + w.Pressures.SurchargeComponent, w.Pressures.TotalPressure, 6)
        ' End bearing over 2 plus skin over 3 less the self weight (pi/4 x 10 m x 25).
        w.Spacing.AlongSpacing = 2
        w.Spacing.AcrossSpacing = 3
        w.Settings.StandardCase = ReportPrinting.ReportState.LevelCode.SkinFriction
        Dim skin As Single = w.ComputeSkinFriction()
        Assert.Equal(baseForce / 2 + skin / 3 - CSng(Math.PI / 4 * 10 * 25), w.TotalForce(), 1)
    End Sub
End Class
