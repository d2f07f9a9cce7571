''' <summary>
''' Shown by frmEuroAddPanel when a return panel type is picked for a new panel. It only informs:
''' nothing is read back, and the return itself is set in frmEuroAddPanel.
''' </summary>
Public Class frmEuroReturn

    Private Sub frmEuroReturn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Image1.Image = My.Resources.Euro_Return
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
