''' <summary>
''' Closes itself when its OK button is clicked; it has no other code.
''' </summary>
Public Class frmNORREVO
    Private Sub btnNORREVOOk_Click(sender As Object, e As EventArgs) Handles btnNORREVOOk.Click
        Me.Close()
    End Sub
End Class
