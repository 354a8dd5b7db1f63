Namespace Global.EarthPressure
Partial Module AnalysisGlobals

    ''' <summary>
    ''' The unit system: SI works in kN, m and kPa.
    ''' </summary>
    Public Enum CalculationMode
        SI = 0
        Imperial = 1
    End Enum

    ''' <summary>
    ''' Granular layers take the friction rules; the others the cohesive ones.
    ''' </summary>
    Public Enum LoadType
        Excluded = 0
        Granular = 1
    End Enum

    ''' <summary>
    ''' How the pile is put in the ground (the pile-kind column and PileSelector's index).
    ''' </summary>
    Public Enum PileType
        Bored = 0
        Driven = 1
        Embedded = 2
    End Enum

    ''' <summary>
    ''' The soil group curve (TypeSelector's five entries).
    ''' </summary>
    Public Enum PileOption
        Standard = 0
        First
        Second
        Third
        Fourth
    End Enum

    Public Enum OutputFormat
        Smooth
        Rough
    End Enum

    ''' <summary>
    ''' The design method, PileComboBox's index plus one.
    ''' </summary>
    Public Enum SectionShape
        Driven = 2
    End Enum

    Partial Friend Class WallAnalysis

        Public gPileRuns As PileRuns

        ''' <summary>
        ''' The install type, cmbShaftInstallType's index plus one: Sand takes the drilled rule.
        ''' </summary>
        Public Enum PileLevel
            Sand = 1
            Gravel = 2
        End Enum

        Public Structure PileRuns
            Public ExistingGround As GroundLine
        End Structure

        Public Structure GroundLine
            Public Selected As Boolean
            Public PileMudline As Single
        End Structure
    End Class

End Module
End Namespace
