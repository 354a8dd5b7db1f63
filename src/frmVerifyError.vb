''' <summary>
''' Error dialog whose only handled action, the OK button, closes the form.
''' </summary>
Public Class frmVerifyError
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Private Sub frmVerifyError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

    End Sub
End Class
