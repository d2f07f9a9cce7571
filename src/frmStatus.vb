''' <summary>
''' Calls CenterForm on itself when it loads.
''' </summary>
Public Class frmStatus

    Private Sub frmStatus_Load(sender As Object, e As EventArgs) Handles Me.Load
        CenterForm(Me)
    End Sub
End Class
