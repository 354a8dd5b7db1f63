''' <summary>
''' Form whose Friend accessors return four of its C1Chart controls directly, letting code in the
''' same assembly fill or read those charts.
''' </summary>
Public Class frmOtherParams

    'Contructor
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    Friend Function GetChNq() As C1.Win.C1Chart.C1Chart
        Return chNq
    End Function

    Friend Function GetChNc() As C1.Win.C1Chart.C1Chart
        Return chNc
    End Function

    Friend Function GetChCa() As C1.Win.C1Chart.C1Chart
        Return chCa
    End Function

    ''' <summary>
    ''' The accessor's name drops the FI ending of the chKsTanFI chart it returns.
    ''' </summary>
    Friend Function GetChKsTan() As C1.Win.C1Chart.C1Chart
        Return chKsTanFI
    End Function

End Class
