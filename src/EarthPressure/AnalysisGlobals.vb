' Holds the soil, wall and project data for an earth-pressure calculation, plus the routines that
' turn that data into loads and read or write it as an XML project file. SoilProfile keeps an
' ordered list of SoilLayer objects and a water table, and answers depth queries such as the layer
' at a depth, the overburden stress and a thickness-weighted average layer. WallAnalysis combines
' a profile with section geometry, coefficient curves and settings. ComputeEndBearing and
' ComputeSkinFriction store intermediate loads that ComputePressures later reads, so they must run
' first. The shared WallHeight and the module-level Units affect every instance and every
' calculation.
Imports RalmeZa
Imports System.IO
Imports System.Xml


Namespace Global.EarthPressure
Partial Module AnalysisGlobals

    ''' <summary>
    ''' Module-wide unit system. StressAtDepth and PassiveCoefficientOf read it, and OpenProject
    ''' overwrites it. Changing it alters the results of every profile and wall at once.
    ''' </summary>
    Public Units As CalculationMode

#Region "Structures"

    ''' <summary>
    ''' One soil stratum. TopDepth and BottomDepth bound it, and the depth queries expect the layers
    ''' to be listed top-down. LayerNumber is the layer's 1-based position in its profile's list.
    ''' Pressure and EarthPressure are outputs that ComputeSkinFriction and ComputeEndBearing write
    ''' back into the layer.
    ''' </summary>
    Public Class SoilLayer
        Public LayerName As String
        Public Thickness As Single
        Public LayerNumber As Integer
        Public TopDepth As Single
        Public BottomDepth As Single
        Public ShearRatio As Single
        Public WeightFactor As Single
        Public FrictionAngle As Single
        Public UnitWeight As Single
        Public Cohesion As Single
        Public LayerModulus As Single
        Public Offset As Single
        Public SoilType As LoadType
        Public SurchargeType As PileType
        Public SoilGroup As PileOption
        Public Pressure As Single
        Public EarthPressure As Single

        ''' <summary>
        ''' For example, a layer from 2 to 5 gives a middle depth of 3.5.
        ''' </summary>
        Public ReadOnly Property MidDepth() As Single
            Get
                Return (Me.TopDepth + Me.BottomDepth) / 2
            End Get
        End Property

        ''' <summary>
        ''' Joins the stored values into a single line with "; " separators. The labels do not
        ''' follow the field names, so check the concatenation order before relying on a label.
        ''' </summary>
        Public Function ToSummary() As String
            Dim summary As String
            summary = _
                Me.LayerName & _
                "; S,i = " & Me.Thickness & _
                "; C i = " & Me.SoilType & _
                "; R i = " & Me.SurchargeType & _
                "; YP,i = " & Me.UnitWeight & _
                "; F c,i = " & Me.WeightFactor & _
                "; F r,i = " & Me.FrictionAngle & _
                "; F q,i = " & Me.LayerModulus & _
                "; F phi,i = " & Me.Cohesion & _
                "; Nr,i = " & Me.ShearRatio & _
                "; B i = " & Me.SoilGroup & _
                "; a i = " & Me.Offset
            Return summary
        End Function

    End Class

    ''' <summary>
    ''' Ordered stack of layers plus one water table. Every depth query scans Layers from the first
    ''' entry, so the list must be sorted by increasing TopDepth and the layers must not overlap.
    ''' </summary>
    Friend Class SoilProfile

        Public Layers As New List(Of SoilLayer)
        Public Water As WaterTable

        ''' <summary>
        ''' Returns the first layer whose closed range [TopDepth, BottomDepth] contains the depth.
        ''' On a shared boundary the upper layer wins. It returns Nothing when the depth lies above
        ''' the first layer, below the last layer, or in a gap, and also when the list is empty.
        ''' </summary>
        Public Function LayerAt(ByVal depth As Single) As SoilLayer
            Dim found As SoilLayer
            For Each layer As SoilLayer In Me.Layers
                If depth >= layer.TopDepth And depth <= layer.BottomDepth Then
                    found = layer
                    Exit For
                End If
            Next
            Return found
        End Function

        ''' <summary>
        ''' Sums UnitWeight times the part of each layer lying above the depth. When useWater is set
        ''' and a water table exists, it then subtracts a unit-dependent constant times the depth
        ''' below the water level. For example, with layers 0–2 at 18 and 2–5 at 19, depth 3 gives
        ''' 36 + 19 = 55. With water at 1 in SI this becomes 55 − 9.78 × 2 = 35.44.
        ''' </summary>
        Public Function StressAtDepth(ByVal depth As Single, ByVal useWater As Boolean) As Single
            Dim stress As Single
            For Each layer As SoilLayer In Me.Layers
                ' Layers whose top lies below the query depth end the scan, which is only correct
                ' when the list is sorted top-down.
                If depth >= layer.TopDepth Then
                    ' Math.Min clips a layer's contribution at the query depth. For depths below
                    ' the last layer the sum stops growing at that layer's bottom.
                    stress += layer.UnitWeight * (Math.Min(depth, layer.BottomDepth) - layer.TopDepth)
                Else
                    Exit For
                End If
            Next
            ' Both sides of And are always evaluated. Without a water table, or when the depth is
            ' at or above Level, the result is the plain total of weight × thickness.
            If useWater = True And Me.Water.HasWaterTable = True Then
                If depth > Me.Water.Level Then
                    stress -= IIf(AnalysisGlobals.Units = AnalysisGlobals.CalculationMode.SI, 9.78, 62.4) * (depth - Me.Water.Level)
                End If
            End If
            Return stress
        End Function

        ''' <summary>
        ''' Builds a new layer from thickness-weighted means, recomputed on every access. Layers 2 m
        ''' at 30° and 3 m at 35° give FrictionAngle (60 + 105) / 5 = 33. With no layers, or a total
        ''' thickness of zero, every mean is 0/0 and comes out as NaN rather than an error.
        ''' </summary>
        Public ReadOnly Property AverageLayer() As SoilLayer
            Get
                Dim totalThickness As Single
                Dim sumFriction As Single
                Dim sumWeightFactor As Single
                Dim sumCohesion As Single
                Dim sumModulus As Single
                Dim sumUnitWeight As Single
                Dim sumShearRatio As Single
                For Each layer As SoilLayer In Me.Layers
                    totalThickness += layer.Thickness
                    sumFriction += layer.FrictionAngle * layer.Thickness
                    sumWeightFactor += layer.WeightFactor * layer.Thickness
                    sumCohesion += layer.Cohesion * layer.Thickness
                    sumModulus += layer.LayerModulus * layer.Thickness
                    sumShearRatio += layer.ShearRatio * layer.Thickness
                    sumUnitWeight += layer.UnitWeight * layer.Thickness
                Next
                ' Only the averaged numeric fields and the depth range are set. Name, type, group,
                ' offset and outputs stay at their defaults.
                Dim average As SoilLayer = New SoilLayer
                With average
                    .Thickness = totalThickness
                    .TopDepth = 0
                    .BottomDepth = totalThickness
                    .UnitWeight = sumUnitWeight / totalThickness
                    .FrictionAngle = sumFriction / totalThickness
                    .WeightFactor = sumWeightFactor / totalThickness
                    .LayerModulus = sumModulus / totalThickness
                    .Cohesion = sumCohesion / totalThickness
                    .ShearRatio = sumShearRatio / totalThickness
                End With
                Return average
            End Get
        End Property

    End Class
#End Region

#Region "Fundations"


    Partial Friend Class WallAnalysis

        ''' <summary>
        ''' Shared across all WallAnalysis instances. The nested WidthAt and InterpolateAt read it,
        ''' so one wall's height applies to every instance and to every structure copy.
        ''' </summary>
        Public Shared WallHeight As Single
        Public Material As WallMaterial
        Public Spacing As Spacing2
        Public Section As SectionDimensions
        Public Settings As ProjectSettings
        Public Pressures As PressureBreakdown
        ''' <summary>
        ''' Enters ComputeEndBearing squared. A value of 1.2 scales the end bearing by 1.44.
        ''' </summary>
        Public LoadFactor As Single = 1
        Public WallCondition As PileLevel
        Public DesignMethod As SectionShape
        ''' <summary>
        ''' SoilProfile is a class, so calculations that assign Pressure or EarthPressure on its
        ''' layers change this profile directly.
        ''' </summary>
        Public Profile As New SoilProfile
        Public FilePath As String = ""
        Public ReportTitle As String
        Public Project As New JaldetiaTools.Project(False)
        ''' <summary>
        ''' A structure field rather than a property. The coefficient functions store intermediate
        ''' values in its fields, and calling them on this field keeps those values.
        ''' </summary>
        Public Coefficients As New EarthPressureCoefficients
        ''' <summary>
        ''' When True, ComputeSkinFriction caps each stress at BasePressure.
        ''' </summary>
        Public UseLimitingState As Boolean = True
        ''' <summary>
        ''' When True, ComputeEndBearing caps its total and effective stresses at BasePressure.
        ''' </summary>
        Public UseMaximumPressure As Boolean = True

        ''' <summary>
        ''' Set only by ComputeSkinFriction (sideLoad) and ComputeEndBearing (baseLoad), and read by
        ''' ComputePressures. weightLoad is written by SelfWeight.
        ''' </summary>
        Private sideLoad As Single
        Private baseLoad As Single
        Private weightLoad As Single

        Public Structure WallMaterial
            Public MaterialName As String
            Public UnitWeight As Single
            Public SaturatedUnitWeight As Single
        End Structure

        Public Structure Spacing2
            Public AlongSpacing As Single
            Public AcrossSpacing As Single
        End Structure

        Public Structure SectionDimensions
            Public TopWidth As Single
            Public BottomWidth As Single
            Public Cover As Single
            ''' <summary>
            ''' Linear interpolation between top and bottom width over the shared WallHeight. Top
            ''' 1.0, bottom 1.2 and height 10 give 1.1 at depth 5. A zero height returns TopWidth,
            ''' which avoids dividing by zero.
            ''' </summary>
            Public Function WidthAt(ByVal depth As Single) As Single
                If WallHeight = 0 Then Return TopWidth
                Return TopWidth + (BottomWidth - TopWidth) * depth / WallHeight
            End Function
        End Structure

        Public Structure ProjectSettings
            Public Standard As ReportPrinting.ReportState.LevelCode
            Public StandardCase As ReportPrinting.ReportState.LevelCode
            Public SoilGroupSetting As PileOption
            Public Parameters As MaterialParameters
        End Structure

        Public Structure EarthPressureCoefficients
            Public PassiveCoefficient As Single
            Public ActiveCoefficient As Single
            Public RestCoefficient As Single
            Public CoefficientAtDepth As Single
            ''' <summary>
            ''' Adjusts the angle by tip condition: Sand subtracts 3, and any other level averages
            ''' it with 40. The adjusted angle then goes through a fifth-degree polynomial up to 37
            ''' and a cubic above 37. The result is also stored in CoefficientAtDepth. A 30° sand
            ''' angle becomes 27 and uses the fifth-degree branch, while 36° on another level
            ''' becomes 38 and uses the cubic.
            ''' </summary>
            Public Function ReactionModulus(ByVal angle As Single, ByVal level As PileLevel) As Single
                If level = PileLevel.Sand Then
                    angle -= 3
                Else
                    angle = (angle + 40) / 2
                End If
                If angle <= 37 Then
                    CoefficientAtDepth = -0.0003330270083 * angle ^ 5 + 0.05322501529 * angle ^ 4 - 3.350792319 * angle ^ 3 + 104.509222 * angle ^ 2 - 1617.904083 * angle + 9963.726074
                Else
                    CoefficientAtDepth = -16063.000094410032 + 1285.8520458359985 * angle - 34.73681256915313 * angle ^ 2 + 0.3187115372543295 * angle ^ 3
                End If
                Return CoefficientAtDepth
            End Function
            ''' <summary>
            ''' Uses (1 − sin φ) · tan φ with φ in degrees. At 30° that is 0.5 × 0.5774 ≈ 0.289.
            ''' When ShearRatio exceeds 1, the value is further multiplied by √ShearRatio and by
            ''' 0.75 for Sand or 1.5 otherwise. The result is also stored in ActiveCoefficient.
            ''' </summary>
            Public Function RankineCoefficient(ByVal layer As SoilLayer, ByVal level As PileLevel) As Single
                If layer.ShearRatio <= 1 Then
                    ActiveCoefficient = (1 - Math.Sin(layer.FrictionAngle * Math.PI / 180)) * Math.Tan(layer.FrictionAngle * Math.PI / 180)
                ElseIf level = PileLevel.Sand Then
                    ActiveCoefficient = (1 - Math.Sin(layer.FrictionAngle * Math.PI / 180)) * Math.Tan(layer.FrictionAngle * Math.PI / 180) * Math.Sqrt(layer.ShearRatio) * 0.75
                Else
                    ActiveCoefficient = (1 - Math.Sin(layer.FrictionAngle * Math.PI / 180)) * Math.Tan(layer.FrictionAngle * Math.PI / 180) * Math.Sqrt(layer.ShearRatio) * 1.5
                End If
                Return ActiveCoefficient
            End Function
            ''' <summary>
            ''' Piecewise and bounded. For Sand, angles at or below 30 give 0, angles at or above 40
            ''' give 0.7, and angles in between use a fifth-degree polynomial. For other levels the
            ''' angle is first mapped to 0.75φ + 10, so φ = 20 becomes 25 and returns 1. Mapped
            ''' angles at or above 42 (φ ≥ 42.67) return 2.7.
            ''' </summary>
            Public Function CoefficientByFriction(ByVal angle As Single, ByVal level As PileLevel) As Single
                Dim result As Single
                If level = PileLevel.Sand Then
                    If angle <= 30 Then
                        result = 0
                    ElseIf angle >= 40 Then
                        result = 0.7
                    Else
                        result = 0.00001908853983 * angle ^ 5 - 0.003250015812 * angle ^ 4 + 0.2208053879 * angle ^ 3 - 7.477264285 * angle ^ 2 + 126.167017 * angle - 848.5276566
                    End If
                Else
                    angle = 0.75 * angle + 10
                    If angle <= 28 Then
                        result = 1
                    ElseIf angle >= 42 Then
                        result = 2.7
                    Else
                        result = 0.000009628086559 * angle ^ 5 - 0.001594984533 * angle ^ 4 + 0.105419843 * angle ^ 3 - 3.469180942 * angle ^ 2 + 56.81893992 * angle - 369.6055965
                    End If
                End If
                Return result
            End Function
            ''' <summary>
            ''' nValue is ByVal, so the Imperial scaling changes only the local copy. A gravel tip
            ''' below 24 returns the value unchanged. Above that, the value is multiplied by a
            ''' polynomial chosen by soilOption.
            ''' </summary>
            Public Function PassiveCoefficientOf _
                (ByVal nValue As Single, _
                 ByVal pileKind As PileType, _
                 ByVal tipLevel As PileLevel, _
                 ByVal soilOption As PileOption _
                ) As Single
                If Units = CalculationMode.Imperial Then
                    nValue = nValue * 0.04788020833333
                End If
                If tipLevel = PileLevel.Gravel Then  'pile tip in gravel
                    If nValue < 24 Then Return nValue
                    Select Case soilOption
                        Case PileOption.First
                            Return nValue * (0.000005333333333 * nValue ^ 2 - 0.005333333333 * nValue + 1.15)
                        Case PileOption.Third
                            Return nValue * (-0.000000000004266666708 * nValue ^ 5 + 0.000000003200000014 * nValue ^ 4 - 0.0000008933333351 * nValue ^ 3 + 0.000142 * nValue ^ 2 - 0.01563999999 * nValue + 1.22)
                        Case PileOption.Fourth
                            Return nValue * (0.0000000001792000009 * nValue ^ 5 - 0.00000008000000042 * nValue ^ 4 + 0.00001336000007 * nValue ^ 3 - 0.0009740000053 * nValue ^ 2 + 0.02058000019 * nValue + 0.8799999976)
                        Case PileOption.Second
                            Return nValue * (0.00000001173333332 * nValue ^ 4 - 0.000005119999995 * nValue ^ 3 + 0.000852666666 * nValue ^ 2 - 0.06829999996 * nValue + 2.729999999)
                    End Select
                End If
                ' A sandy tip caps the scaled value at 96. For example, a Bored pile with nValue
                ' 100 gives 45, and one with 250 gives 112.5, capped to 96. Any combination that
                ' matches no Case, and any other tip level, reaches End Function and returns the
                ' default 0.
                If tipLevel = PileLevel.Sand Then 'pile tip in sandy soil
                    Select Case pileKind
                        Case PileType.Bored
                            Return Math.Min(nValue * 0.45, 96)
                        Case PileType.Driven
                            Return Math.Min(nValue * 1.0F, 96)
                        Case PileType.Embedded
                            Return Math.Min(nValue * 0.5, 96)
                    End Select
                End If
            End Function
        End Structure

        ''' <summary>
        ''' Holds values that are only stored and saved or loaded with the project. No calculation
        ''' here reads them.
        ''' </summary>
        Public Structure MaterialParameters
            Public FirstFactor As Single
            Public SecondFactor As Single
            Public ThirdFactor As Single
            Public FourthFactor As Single
            Public FifthFactor As Single
            Public UseLateralLimit As Boolean
            Public UseInclination As Boolean
        End Structure

        ''' <summary>
        ''' Filled by Areas. Top and bottom are full circle areas of the end widths, and SideArea is
        ''' the lateral area based on the mean width.
        ''' </summary>
        Public Structure SectionAreas
            Public TopArea As Single
            Public BottomArea As Single '각질 부분의 단면적을 구하는 변수
            Public SideArea As Single    '말뚝 측면의 단면적을 구하는 변수
            Public TotalArea As Single '실제 말뚝 하단면적
        End Structure

        ''' <summary>
        ''' Perimeters at the two ends, interpolated linearly with depth over the shared WallHeight.
        ''' It works the same way as SectionDimensions.WidthAt.
        ''' </summary>
        Public Structure Trapezoid
            Public TopCircumference As Single
            Public BottomCircumference As Single
            Public Function InterpolateAt(ByVal depth As Single) As Single
                If WallHeight = 0 Then Return TopCircumference
                Return TopCircumference + (BottomCircumference - TopCircumference) * depth / WallHeight
            End Function
        End Structure






        ''' <summary>
        ''' Half the width change over the height, converted to degrees. Top 1.0, bottom 1.2 and
        ''' height 10 give atan(0.01) ≈ 0.573°. GammaFactor compares this value against its degree
        ''' thresholds.
        ''' </summary>
        Public ReadOnly Property SlopeAngle() As Single
            Get
                Return Math.Atan(Math.Abs(Me.Section.BottomWidth - Me.Section.TopWidth) / 2 / WallHeight) * 180 / Math.PI
            End Get
        End Property

        ''' <summary>
        ''' π times each end width. A 1.0 top width gives 3.1416.
        ''' </summary>
        Public ReadOnly Property Circumference() As Trapezoid
            Get
                Dim circ As Trapezoid
                circ.TopCircumference = Math.PI * Me.Section.TopWidth
                circ.BottomCircumference = Math.PI * Me.Section.BottomWidth
                Return circ
            End Get
        End Property

        ''' <summary>
        ''' With widths 1.0 and 1.2 and height 10: top 0.785, bottom 1.131, side π × 1.1 × 10 ≈
        ''' 34.56, total ≈ 36.48. Each access recomputes these from the current section and
        ''' WallHeight.
        ''' </summary>
        Public ReadOnly Property Areas() As SectionAreas
            Get
                Dim result As SectionAreas
                result.TopArea = Math.PI * Me.Section.TopWidth ^ 2 / 4
                result.BottomArea = Math.PI * Me.Section.BottomWidth ^ 2 / 4
                result.SideArea = Math.PI * (Me.Section.TopWidth + Me.Section.BottomWidth) / 2 * WallHeight
                result.TotalArea = result.TopArea + result.BottomArea + result.SideArea
                Return result
            End Get
        End Property

        ''' <summary>
        ''' Average of the two end areas times the height: (0.785 + 1.131) / 2 × 10 ≈ 9.58 for the
        ''' example section.
        ''' </summary>
        Public ReadOnly Property Volume() As Single
            Get
                Dim crossSection As SectionAreas = Areas()
                Return (crossSection.TopArea + Areas().BottomArea) / 2 * WallHeight
            End Get
        End Property

        ''' <summary>
        ''' With a positive Cover, each end area loses an inner circle of width − 2 × Cover, and the
        ''' two rings are averaged over the height. With cover 0.1 on the example section, the rings
        ''' are 0.283 and 0.346, giving 0.314 × 10 ≈ 3.14. Without cover this equals Volume.
        ''' </summary>
        Public ReadOnly Property EffectiveVolume() As Single
            Get
                If Section.Cover > 0 Then
                    Dim topNet As Single
                    Dim bottomNet As Single
                    Dim innerTop As Single = Me.Section.TopWidth - 2 * Me.Section.Cover
                    Dim innerBottom As Single = Me.Section.BottomWidth - 2 * Me.Section.Cover
                    topNet = Me.Areas().TopArea - Math.PI / 4 * innerTop ^ 2
                    bottomNet = Me.Areas().BottomArea - Math.PI / 4 * innerBottom ^ 2
                    Return (topNet + bottomNet) / 2 * WallHeight
                Else
                    Return Volume()
                End If
            End Get
        End Property


        ''' <summary>
        ''' The number FrictionFromSpt returns, which is a multiple of the mid-height width, is used
        ''' as the depth for an effective-stress query. The cap is therefore the effective
        ''' overburden at that depth. Every access rebuilds the average layer and reruns both
        ''' calculations.
        ''' </summary>
        Public ReadOnly Property BasePressure() As Single
            Get
                'Returns the allowable skin friction resistance at pile toe level
                Dim effectiveAngle As Single    'Effective Pile Friction Angle at pile toe level
                Dim allowable As Single    'Allowable skin friction resistance at pile tip level
                effectiveAngle = FrictionFromSpt(Me.Profile.AverageLayer().FrictionAngle)
                allowable = Me.Profile.StressAtDepth(effectiveAngle, True)
                Return allowable
            End Get
        End Property

        ''' <summary>
        ''' EffectiveVolume times the material unit weight. Reading the property also stores the
        ''' value in weightLoad.
        ''' </summary>
        Public ReadOnly Property SelfWeight() As Single
            Get
                weightLoad = EffectiveVolume() * Material.UnitWeight
                Return weightLoad
            End Get
        End Property

        ''' <summary>
        ''' Uses baseLoad and sideLoad, which only ComputeEndBearing and ComputeSkinFriction set,
        ''' so call those first or both contributions are zero. At least one soil layer is needed,
        ''' since the last layer's LayerModulus is read. A zero average cohesion gives an infinite
        ''' or NaN result rather than an error.
        ''' </summary>
        Public Function ComputePressures _
            (Optional ByVal surface As OutputFormat = OutputFormat.Smooth _
            ) As Single
            ' Roughness weights the side load in ActiveComponent: 0.5 for a smooth surface and
            ' 0.67 for a rough one.
            Dim shapeFactor As Single
            Dim roughness As Single = 0.5
            If surface = OutputFormat.Rough Then
                roughness = 0.67
            End If
            ' Grows with slenderness. A height of 10 and a mid-height width of 1.1 give 2 + 0.35 ×
            ' √9.09 ≈ 3.06.
            shapeFactor = 2 + 0.35 * Math.Sqrt(WallHeight / Section.WidthAt(WallHeight / 2))
            ' Each component is written into the Pressures structure field, so the breakdown stays
            ' available after the call. A zero SaturatedUnitWeight or bottom area makes this
            ' division non-finite.
            Pressures.ActiveComponent = _
                (Me.baseLoad + roughness * Me.sideLoad) * WallHeight / (Material.SaturatedUnitWeight * Areas().BottomArea)
            ' The base and side terms share the same soil factor, cohesion × (1 − modulus²) of the
            ' last layer. They differ only in their loads, areas, widths and the 0.88 versus
            ' shapeFactor multiplier.
            Pressures.SurchargeComponent = _
                Me.baseLoad / Areas().BottomArea * Me.Section.BottomWidth _
                / Profile.AverageLayer().Cohesion * (1 - Profile.Layers(Profile.Layers.Count - 1).LayerModulus ^ 2) * 0.88
            Pressures.ReactionComponent = _
                Me.sideLoad / Areas().SideArea * Me.Section.WidthAt(WallHeight / 2) _
                / Profile.AverageLayer().Cohesion * (1 - Profile.Layers(Profile.Layers.Count - 1).LayerModulus ^ 2) * shapeFactor
            Pressures.TotalPressure = Pressures.ActiveComponent + Pressures.SurchargeComponent + Pressures.ReactionComponent
            Return Pressures.TotalPressure
        End Function


        ''' <summary>
        ''' Finds the layer at the tip depth, computes its EarthPressure, and derives baseLoad by
        ''' dividing by AlongSpacing. When Settings.Standard is not EndBearing, no new value is
        ''' computed, so the layer's previous EarthPressure (zero if never set) is returned and used
        ''' for baseLoad.
        ''' </summary>
        Public Function ComputeEndBearing() As Single
            Dim layer As SoilLayer
            Dim factorSquared As Single
            ' The layer at the tip depth is required, because the code below dereferences it. A
            ' tip exactly on a shared boundary takes the upper layer; a tip below the last layer
            ' stops the calculation with an error.
            layer = Profile.LayerAt(WallHeight)
            ' LoadFactor squared multiplies every end-bearing branch.
            factorSquared = LoadFactor ^ 2
            If layer Is Nothing Then Throw New InvalidOperationException("No soil layer at depth " & WallHeight & " m")
            If Settings.Standard = ReportPrinting.ReportState.LevelCode.EndBearing Then
                ' Total stress ignores the water table, and effective stress subtracts the water
                ' term. Which one a branch uses is fixed by soil type and method.
                Dim totalStress As Single = Profile.StressAtDepth(WallHeight, False)
                Dim effectiveStress As Single = Profile.StressAtDepth(WallHeight, True)
                Dim limitedTotal As Single = Math.Min(Profile.StressAtDepth(WallHeight, False), BasePressure())
                Dim limitedEffective As Single = Math.Min(Profile.StressAtDepth(WallHeight, True), BasePressure())
                ' With the cap on, both stresses are limited by BasePressure. Each Min evaluates
                ' BasePressure again.
                If (UseMaximumPressure) Then
                    totalStress = limitedTotal
                    effectiveStress = limitedEffective
                End If

                ' The -99999 values reset these two coefficient fields before the branch.
                ' ReactionModulus overwrites CoefficientAtDepth on the paths that call it. On the
                ' driven granular path, and for RestCoefficient, the marker value stays.
                Coefficients.CoefficientAtDepth = -99999
                Coefficients.RestCoefficient = -99999
                If layer.SoilType = LoadType.Granular Then
                    If DesignMethod = SectionShape.Driven Then
                        ' Driven piles in granular soil use WeightFactor × Offset plus total
                        ' stress and no curve coefficient. All other cases use effective stress
                        ' times ReactionModulus.
                        layer.EarthPressure = Areas().BottomArea * factorSquared * (layer.WeightFactor * layer.Offset + totalStress)
                    Else
                        layer.EarthPressure = Areas().BottomArea * factorSquared * effectiveStress * Coefficients.ReactionModulus(layer.FrictionAngle, WallCondition)
                    End If
                Else
                    layer.EarthPressure = Areas().BottomArea * factorSquared * effectiveStress * Coefficients.ReactionModulus(layer.FrictionAngle, WallCondition)
                End If
            End If
            ' SoilLayer is a class, so the list already holds this same object; LayerNumber is
            ' the layer's 1-based position in Profile.Layers.
            Profile.Layers(layer.LayerNumber - 1) = layer
            ' A zero AlongSpacing gives an infinite baseLoad rather than an error.
            baseLoad = layer.EarthPressure / Spacing.AlongSpacing
            Return layer.EarthPressure
        End Function

        ''' <summary>
        ''' Sums a side contribution for every layer down to WallHeight and divides the total by
        ''' AcrossSpacing to get sideLoad. When Settings.StandardCase is not SkinFriction, the loop
        ''' is skipped, total and sideLoad are 0, and earlier layer pressures stay as they were.
        ''' </summary>
        Public Function ComputeSkinFriction() As Single
            Dim layerIndex As Integer
            Dim upperPart As Single
            Dim total As Single
            If Settings.StandardCase = ReportPrinting.ReportState.LevelCode.SkinFriction Then
                For Each layer As SoilLayer In Profile.Layers
                    Dim midStress As Single
                    Dim upperStress As Single
                    Dim top As Single
                    Dim bottom As Single
                    Dim mid As Single
                    Dim lowerStress As Single
                    ' Counts the layer's 1-based position so the result can be written back by
                    ' index at the end of the iteration.
                    layerIndex += 1
                    top = layer.TopDepth
                    bottom = layer.BottomDepth
                    mid = layer.MidDepth
                    ' The first layer starting below the tip ends the loop, so layers further down
                    ' keep whatever Pressure they held before.
                    If (layer.TopDepth > WallHeight) Then
                        Exit For
                    End If
                    ' A layer crossing the tip is clipped there. A layer 8–12 with height 10 uses
                    ' bottom 10, mid 9 and a length of 2.
                    If (WallHeight < bottom) Then bottom = WallHeight
                    mid = (top + bottom) / 2
                    If (UseLimitingState) Then
                        ' The upper and lower stresses are taken halfway between the layer's top
                        ' or bottom and the water level. They are computed even without a water
                        ' table but are only used in the split below.
                        upperStress = _
                            Math.Min( _
                                Profile.StressAtDepth((top + Profile.Water.Level) / 2, True), _
                                BasePressure() _
                                )
                        lowerStress = _
                            Math.Min( _
                                Profile.StressAtDepth((bottom + Profile.Water.Level) / 2, True), _
                                BasePressure() _
                                )
                        midStress = Math.Min(Profile.StressAtDepth(mid, True), BasePressure())
                    Else
                        upperStress = Profile.StressAtDepth((top + Profile.Water.Level) / 2, True)
                        lowerStress = Profile.StressAtDepth((bottom + Profile.Water.Level) / 2, True)
                        midStress = Profile.StressAtDepth(mid, True)
                    End If

                    ' Both coefficient fields are reset to -99999 before the branch. Whichever one
                    ' the branch does not compute keeps that marker.
                    Coefficients.ActiveCoefficient = -99999
                    Coefficients.PassiveCoefficient = -99999
                    If layer.SoilType = LoadType.Granular Then
                        If DesignMethod = SectionShape.Driven Then
                            ' Driven granular layers use WeightFactor as the input to
                            ' PassiveCoefficientOf. Their pressure is perimeter × coefficient ×
                            ' length, with no stress term.
                            Coefficients.PassiveCoefficient = Coefficients.PassiveCoefficientOf(layer.WeightFactor, layer.SurchargeType, WallCondition, Settings.SoilGroupSetting)
                            layer.Pressure = Circumference().InterpolateAt(mid) * Coefficients.PassiveCoefficient * (bottom - top)
                        Else
                            ' Other granular layers use perimeter × mid-depth stress × coefficient
                            ' × length, with the perimeter interpolated at the clipped mid-depth.
                            Coefficients.ActiveCoefficient = Coefficients.RankineCoefficient(layer, WallCondition)
                            layer.Pressure = Circumference().InterpolateAt(mid) * midStress * Coefficients.ActiveCoefficient * (bottom - top)
                            If (Profile.Water.HasWaterTable = True) Then
                                ' When the water level falls inside the clipped layer (inclusive
                                ' at both ends), the layer is split at the level. Each part uses
                                ' its own perimeter, stress and length, and the parts replace the
                                ' whole-layer value. Otherwise the whole-layer value stands.
                                If Profile.Water.Level >= layer.TopDepth And Profile.Water.Level <= bottom Then
                                    Coefficients.ActiveCoefficient = Coefficients.RankineCoefficient(layer, WallCondition)
                                    upperPart = Circumference().InterpolateAt((top + Profile.Water.Level) / 2) * upperStress * Coefficients.ActiveCoefficient * (Profile.Water.Level - top)
                                    Dim lowerPart As Single = Circumference().InterpolateAt((bottom + Profile.Water.Level) / 2) * lowerStress * Coefficients.ActiveCoefficient * (bottom - Profile.Water.Level)
                                    layer.Pressure = upperPart + lowerPart
                                Else
                                    Coefficients.ActiveCoefficient = Coefficients.RankineCoefficient(layer, WallCondition)
                                    layer.Pressure = Circumference().InterpolateAt(mid) * midStress * Coefficients.ActiveCoefficient * (bottom - top)
                                End If
                            End If
                        End If
                    Else
                        ' Non-granular layers use the friction-angle curve and multiply every term
                        ' by GammaFactor. That factor is based on the profile's average friction
                        ' angle, not this layer's.
                        Coefficients.ActiveCoefficient = Coefficients.CoefficientByFriction(layer.FrictionAngle, WallCondition)
                        layer.Pressure = Circumference().InterpolateAt(mid) * midStress * Coefficients.ActiveCoefficient * (bottom - top) * GammaFactor(Profile.AverageLayer().FrictionAngle)
                        If (Profile.Water.HasWaterTable = True) Then
                            If Profile.Water.Level >= layer.TopDepth And Profile.Water.Level <= bottom Then
                                Coefficients.ActiveCoefficient = Coefficients.CoefficientByFriction(layer.FrictionAngle, WallCondition)
                                upperPart = Circumference().InterpolateAt((top + Profile.Water.Level) / 2) * upperStress * Coefficients.ActiveCoefficient * (Profile.Water.Level - top) * GammaFactor(Profile.AverageLayer().FrictionAngle)
                                Dim lowerPart As Single = Circumference().InterpolateAt((bottom + Profile.Water.Level) / 2) * lowerStress * Coefficients.ActiveCoefficient * (bottom - Profile.Water.Level) * GammaFactor(Profile.AverageLayer().FrictionAngle)
                                layer.Pressure = upperPart + lowerPart
                            Else
                                Coefficients.ActiveCoefficient = Coefficients.CoefficientByFriction(layer.FrictionAngle, WallCondition)
                                layer.Pressure = Circumference().InterpolateAt(mid) * midStress * Coefficients.ActiveCoefficient * (bottom - top) * GammaFactor(Profile.AverageLayer().FrictionAngle)
                            End If
                        End If
                    End If
                    ' The list holds the same object as layer, so this write-back by position
                    ' leaves the value as already set.
                    total += layer.Pressure
                    Profile.Layers(layerIndex - 1).Pressure = layer.Pressure
                Next
            End If
            ' A zero AcrossSpacing gives an infinite sideLoad rather than an error.
            sideLoad = total / Spacing.AcrossSpacing
            Return total
        End Function

        ''' <summary>
        ''' Runs end bearing first, then skin friction, which also sets baseLoad and sideLoad for a
        ''' later ComputePressures. Each returned value is then divided by its spacing here, and the
        ''' self weight is subtracted.
        ''' </summary>
        Public Function TotalForce() As Single
            Return ComputeEndBearing() / Spacing.AlongSpacing + ComputeSkinFriction() / Spacing.AcrossSpacing - SelfWeight()
        End Function

        ''' <summary>
        ''' Despite its comments, it returns a length: a multiple of the mid-height width. Sand
        ''' subtracts 3 from the angle, and other levels map it to 0.75φ + 10. Adjusted angles up to
        ''' 28 give 5 × width, angles at or above 41.5 give 20 × width, and the ranges in between
        ''' use one of two cubics split at 37. φ = 30 on a non-sand level becomes 32.5 and uses the
        ''' lower cubic.
        ''' </summary>
        Public Function FrictionFromSpt(ByVal angle As Single) As Single
            'Returns effective pile friction angle at pile tip level
            'input : effective soil friction angle by NSPT
            'output : effective soil friction angle at pile tip level
            Dim width As Single = Section.WidthAt(WallHeight / 2)
            If WallCondition = PileLevel.Sand Then
                angle -= 3
            Else
                angle = 0.75 * angle + 10
            End If
            If angle <= 37 Then
                If angle <= 28 Then
                    Return 5 * width
                Else
                    Return (0.001283085477 * angle ^ 3 - 0.1017476345 * angle ^ 2 + 2.817815623 * angle - 22.29498442) * width
                End If
            Else
                If angle >= 41.5 Then
                    Return 20 * width
                Else
                    Return (0.06509596546 * angle ^ 3 - 7.368323013 * angle ^ 2 + 280.0423794 * angle - 3563.740326) * width
                End If
            End If
        End Function

        Public Function GammaFactor(ByVal angle As Single) As Single
            'Returns the reduction factor
            'Input :
            '   effective soil friction angle at pile tip level (NSPT-based)
            '   pile diameter
            If Me.SlopeAngle() <= 0 Then Return 1
            Dim result As Single
            ' The \ operator converts the Single to a whole number with banker's rounding before
            ' the integer division, so the result is always a multiple of 5. For example, 33.7
            ' becomes 34, then 6, then 30, and 32.5 becomes 32, then 6, then 30.
            Dim roundedAngle As Decimal = Math.Round(angle \ 5) * 5
            ' Each band maps SlopeAngle in degrees piecewise. For the ≤25 band, the example slope
            ' of 0.573° gives 3.069 × 0.573 ≈ 1.76. A zero or negative slope has already returned
            ' 1 above.
            If roundedAngle <= 25 Then
                If Me.SlopeAngle() <= 0.58 Then
                    Return 3.069 * Me.SlopeAngle()
                ElseIf Me.SlopeAngle() <= 1.62 Then
                    Return 2.6154 * (Me.SlopeAngle() - 0.58) + 1.78
                Else
                    Return 1.05263 * (Me.SlopeAngle() - 1.62) + 4.5
                End If
            ElseIf roundedAngle = 30 Then
                Return 0.2041904762 * Me.SlopeAngle() ^ 5 - 0.3542857145 * Me.SlopeAngle() ^ 4 - _
                        1.48 * Me.SlopeAngle() ^ 3 + 3.057142859 * Me.SlopeAngle() ^ 2 + _
                        1.172952379 * Me.SlopeAngle() + 1
            ElseIf roundedAngle = 35 Then
                If Me.SlopeAngle() <= 0.36 Then
                    Return 5.1944 * Me.SlopeAngle()
                ElseIf Me.SlopeAngle() < 1 Then
                    Return 3.9844 * (Me.SlopeAngle() - 0.36) + 1.87
                Else
                    Return 4.42
                End If
            ElseIf roundedAngle >= 40 Then
                If Me.SlopeAngle() < 0.45 Then
                    Return 9.022 * Me.SlopeAngle()
                Else
                    Return 4.06
                End If
            Else
                Return result
            End If
        End Function

        ''' <summary>
        ''' Asks for a path when FilePath is empty or names a missing file, and returns False if the
        ''' dialog is cancelled. It then writes the project as indented UTF-8 XML. It returns True
        ''' only after a complete write. A failure shows the message box and returns the default
        ''' False.
        ''' </summary>
        Public Function SaveProject() As Boolean
            'save xml file of project
            If Me.FilePath = "" Or Not File.Exists(Me.FilePath) Then
                Dim dialog As SaveFileDialog = New SaveFileDialog
                With dialog
                    .Title = "저장 이름 설정"
                    .Filter = "PIP 파일(*.pip)|*.pip"
                    ' FilePath is replaced by the chosen name before writing, so later saves go to
                    ' the same file.
                    If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Return False
                    Me.FilePath = .FileName
                End With
            End If
            Try
                Dim writer As XmlTextWriter
                writer = New XmlTextWriter(Me.FilePath, New System.Text.UTF8Encoding())
                With writer
                    '들여쓰기 서식 설정
                    .Formatting = Formatting.Indented
                    ' The comments record the application version and the save time. OpenProject
                    ' skips them because ReadStartElement moves past comments.
                    .Indentation = 5
                    '문서 시작
                    .WriteStartDocument(True)
                    '주석 삽입
                    .WriteComment("This file's version is " & My.Application.Info.Version.ToString() & "파일을 변형하면 PIP가 해독 작동할 가능성이 매우 높습니다.")
                    .WriteComment("소스코드에 대한 사용자 임의의 수정시에는 항상 수정 버전을 기록해 두십시오.")
                    .WriteComment("This file was made at " & System.DateTime.Now)
                    '루트 노드 쓰기
                    .WriteStartElement("PileInformation")
                    ' Element names differ from the fields they hold. OpenProject reads them back
                    ' strictly in this order, so any change here must be mirrored there.
                    .WriteStartElement("JobInformation")
                    Me.ms04_WriteInternalXmlContents(writer, "JobTitle", Me.Project.JobTitle)
                    Me.ms04_WriteInternalXmlContents(writer, "JobCode", Me.Project.JobCode)
                    Me.ms04_WriteInternalXmlContents(writer, "Client", Me.Project.Client)
                    Me.ms04_WriteInternalXmlContents(writer, "Address", Me.Project.Address)
                    Me.ms04_WriteInternalXmlContents(writer, "TestHole", Me.Project.Testhole)
                    Me.ms04_WriteInternalXmlContents(writer, "CalculatedBy", Me.Project.CalculatedBy)
                    Me.ms04_WriteInternalXmlContents(writer, "CheckedBy", Me.Project.CheckedBy)
                    Me.ms04_WriteInternalXmlContents(writer, "Remarks", Me.Project.Remarks)
                    Me.ms04_WriteInternalXmlContents(writer, "CompanyName", Me.Project.CompanyName)
                    Me.ms04_WriteInternalXmlContents(writer, "CompanyLogoPath", Me.Project.CompanyLogoPath)
                    .WriteEndElement()
                    .WriteStartElement("PileStatement")
                    ' Enums, Singles and Booleans pass through implicit string conversion using
                    ' the current culture, and OpenProject converts them back the same way.
                    Me.ms04_WriteInternalXmlContents(writer, "ConstructionObjective", CType(Me.Settings.Standard, String))
                    Me.ms04_WriteInternalXmlContents(writer, "PileAllocation", CType(Me.Settings.StandardCase, String))
                    Me.ms04_WriteInternalXmlContents(writer, "ConstructionMethod_Steel", CType(Me.DesignMethod, String))
                    Me.ms04_WriteInternalXmlContents(writer, "ExcuseBottomPlug", Me.UseLimitingState)
                    Me.ms04_WriteInternalXmlContents(writer, "TensileForce", Me.UseMaximumPressure)
                    Me.ms04_WriteInternalXmlContents(writer, "OuterDiameter", Me.Section.TopWidth)
                    Me.ms04_WriteInternalXmlContents(writer, "InnerDiameter", Me.Section.BottomWidth)
                    Me.ms04_WriteInternalXmlContents(writer, "U_Compresion", Me.Settings.Parameters.FirstFactor)
                    Me.ms04_WriteInternalXmlContents(writer, "U_Tension", Me.Settings.Parameters.SecondFactor)
                    Me.ms04_WriteInternalXmlContents(writer, "M_CompresionAU", Me.Spacing.AlongSpacing)
                    Me.ms04_WriteInternalXmlContents(writer, "M_TensionAU", Me.Spacing.AcrossSpacing)
                    Me.ms04_WriteInternalXmlContents(writer, "SoilType", Me.Material.MaterialName)
                    Me.ms04_WriteInternalXmlContents(writer, "SoilType_PileTip", CType(Me.WallCondition, String))
                    Me.ms04_WriteInternalXmlContents(writer, "Coh_Soft", Me.Material.UnitWeight)
                    Me.ms04_WriteInternalXmlContents(writer, "Coh_Hard", Me.Material.SaturatedUnitWeight)
                    Me.ms04_WriteInternalXmlContents(writer, "CohAc_1st", Me.Settings.Parameters.UseLateralLimit)
                    Me.ms04_WriteInternalXmlContents(writer, "CohDf_1st", Me.Section.Cover)
                    Me.ms04_WriteInternalXmlContents(writer, "CohAc_A", Me.Settings.Parameters.UseInclination)
                    Me.ms04_WriteInternalXmlContents(writer, "Alpha", Me.LoadFactor)
                    Me.ms04_WriteInternalXmlContents(writer, "UseAverageSPT", Me.Profile.Water.HasWaterTable)
                    Me.ms04_WriteInternalXmlContents(writer, "DepthLimitOfNspt", Me.Profile.Water.Level)
                    Me.ms04_WriteInternalXmlContents(writer, "OverlapCoh_CircleCenterMatch", Me.ReportTitle)
                    Me.ms04_WriteInternalXmlContents(writer, "OverlapCoh_HankelClayCircleHeight", Me.Settings.Parameters.ThirdFactor)
                    Me.ms04_WriteInternalXmlContents(writer, "OverlapCoh_HankelHorizontalDistance", Me.Settings.Parameters.FourthFactor)
                    Me.ms04_WriteInternalXmlContents(writer, "OverlapCoh_CircleHeight", Me.Settings.Parameters.FifthFactor)
                    Me.ms04_WriteInternalXmlContents(writer, "UnitSystemIsSI", AnalysisGlobals.Units)
                    ' WriteEndDocument closes the open PileStatement and PileInformation elements.
                    .WriteEndDocument()
                    .Flush()
                    .Close()
                End With
                SaveProject = True
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Writes one element containing the value as escaped text. Every field in SaveProject goes
        ''' through this helper.
        ''' </summary>
        Private Sub ms04_WriteInternalXmlContents(ByVal writer As XmlTextWriter, ByVal elementName As String, ByVal value As String)
            With writer
                .WriteStartElement(elementName)
                .WriteString(value)
                .WriteEndElement()
            End With
        End Sub

        ''' <summary>
        ''' Uses a dialog when no name is given and returns False on cancel. A given name that does
        ''' not exist also returns False. FilePath is set before parsing, so it keeps the new path
        ''' even if reading then fails.
        ''' </summary>
        Public Function OpenProject(Optional ByVal fileName As String = "") As Boolean
            'load file
            If fileName = "" Then
                Dim dialog As OpenFileDialog = New OpenFileDialog
                With dialog
                    .Title = "불러올 파일을 선택해주세요"
                    .Filter = "PIP 파일 |*.pip"
                    If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Return False
                    Me.FilePath = .FileName
                End With
            Else
                If Not File.Exists(fileName) Then
                    Return False
                Else
                    Me.FilePath = fileName
                End If
            End If
            Try
                ' The reader is disposed by Using even when parsing throws.
                Using reader As XmlTextReader = New XmlTextReader(Me.FilePath)
                With reader
                    ' A file containing a DTD is rejected with an exception, which the Catch block
                    ' turns into a message and a False result.
                    .DtdProcessing = DtdProcessing.Prohibit
                    ' ReadElementString requires each element to be the next one in sequence. A
                    ' missing, extra or reordered element throws partway through, and fields
                    ' already assigned keep their new values.
                    .ReadStartElement("PileInformation")
                    .ReadStartElement("JobInformation")
                    Me.Project.JobTitle = .ReadElementString("JobTitle")
                    Me.Project.JobCode = .ReadElementString("JobCode")
                    Me.Project.Client = .ReadElementString("Client")
                    Me.Project.Address = .ReadElementString("Address")
                    ' Adds a borehole with fixed arguments to Project on every successful pass
                    ' through this point.
                    Me.Project.AddBorehole("LP-1", 0, 0, 0, 0, -1)
                    Me.Project.Testhole = .ReadElementString("TestHole")
                    Me.Project.CalculatedBy = .ReadElementString("CalculatedBy")
                    Me.Project.CheckedBy = .ReadElementString("CheckedBy")
                    Me.Project.Remarks = .ReadElementString("Remarks")
                    Me.Project.CompanyName = .ReadElementString("CompanyName")
                    Me.Project.CompanyLogoPath = .ReadElementString("CompanyLogoPath")
                    .ReadEndElement()
                    .ReadStartElement("PileStatement")
                    ' Settings is a structure field, so assigning its members here changes the
                    ' instance's own copy. Each string is converted implicitly, and unparsable
                    ' text throws.
                    Me.Settings.Standard = .ReadElementString("ConstructionObjective")
                    Me.Settings.StandardCase = .ReadElementString("PileAllocation")
                    Me.DesignMethod = .ReadElementString("ConstructionMethod_Steel")
                    Me.UseLimitingState = .ReadElementString("ExcuseBottomPlug")
                    Me.UseMaximumPressure = .ReadElementString("TensileForce")
                    Me.Section.TopWidth = .ReadElementString("OuterDiameter")
                    Me.Section.BottomWidth = .ReadElementString("InnerDiameter")
                    Me.Settings.Parameters.FirstFactor = .ReadElementString("U_Compresion")
                    Me.Settings.Parameters.SecondFactor = .ReadElementString("U_Tension")
                    Me.Spacing.AlongSpacing = .ReadElementString("M_CompresionAU")
                    Me.Spacing.AcrossSpacing = .ReadElementString("M_TensionAU")
                    Me.Material.MaterialName = .ReadElementString("SoilType")
                    Me.WallCondition = .ReadElementString("SoilType_PileTip")
                    Me.Material.UnitWeight = .ReadElementString("Coh_Soft")
                    Me.Material.SaturatedUnitWeight = .ReadElementString("Coh_Hard")
                    Me.Settings.Parameters.UseLateralLimit = .ReadElementString("CohAc_1st")
                    Me.Section.Cover = .ReadElementString("CohDf_1st")
                    Me.Settings.Parameters.UseInclination = .ReadElementString("CohAc_A")
                    Me.LoadFactor = .ReadElementString("Alpha")
                    Me.Profile.Water.HasWaterTable = .ReadElementString("UseAverageSPT")
                    Me.Profile.Water.Level = .ReadElementString("DepthLimitOfNspt")
                    Me.ReportTitle = .ReadElementString("OverlapCoh_CircleCenterMatch")
                    Me.Settings.Parameters.ThirdFactor = .ReadElementString("OverlapCoh_HankelClayCircleHeight")
                    Me.Settings.Parameters.FourthFactor = .ReadElementString("OverlapCoh_HankelHorizontalDistance")
                    Me.Settings.Parameters.FifthFactor = .ReadElementString("OverlapCoh_CircleHeight")
                    ' Val reads the leading number of the text and returns 0 when there is none.
                    ' The result replaces the module-wide unit system for every calculation.
                    Units = Val(.ReadElementString("UnitSystemIsSI"))
                    .ReadEndElement()
                    .Close()
                End With
                End Using
                OpenProject = True
            Catch ex As Exception
                MsgBox(ex.Message)
                OpenProject = False
            End Try
        End Function

    End Class
#End Region


    ''' <summary>
    ''' Thirteen Single fields with no behaviour of their own.
    ''' </summary>
    Public Structure SoilProperties
        Public PropertyOne As Single
        Public PropertyTwo As Single
        Public PropertyThree As Single
        Public PropertyFour As Single
        Public PropertyFive As Single
        Public PropertySix As Single
        Public PropertySeven As Single
        Public PropertyEight As Single
        Public PropertyNine As Single
        Public PropertyTen As Single
        Public PropertyEleven As Single
        Public PropertyTwelve As Single
        Public PropertyThirteen As Single
    End Structure

    ''' <summary>
    ''' Filled by ComputePressures, where TotalPressure is the sum of the other three fields.
    ''' </summary>
    Public Structure PressureBreakdown
        Public ActiveComponent As Single
        Public SurchargeComponent As Single
        Public ReactionComponent As Single
        Public TotalPressure As Single
    End Structure

    ''' <summary>
    ''' Level is a depth measured from the same origin as the layer depths. StressAtDepth applies it
    ''' only when HasWaterTable is True, and ComputeSkinFriction also uses it to split layers.
    ''' </summary>
    Public Structure WaterTable
        Public Level As Single
        Public HasWaterTable As Boolean
    End Structure

End Module
End Namespace
