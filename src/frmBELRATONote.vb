''' <summary>
''' Dialog that hands its typed text back through the public note field when Add is clicked; Cancel
''' leaves note empty.
''' </summary>
Public Class frmBELRATONote
    Public note As String = ""

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnReject_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        note = txtNote.Text
        Me.Close()
    End Sub
End Class
