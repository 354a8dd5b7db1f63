''' <summary>
''' Chart appearance and series come from resource PropBag strings, not code.
''' </summary>
Public Class frmOtherParams

    'Contructor
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

End Class
