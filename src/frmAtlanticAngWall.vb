''' <summary>
''' Form that closes only once a layout option is checked, storing whether to deduct for posts in
''' DeductForPost.
''' </summary>
Public Class frmAtlanticAngWall

    Public DeductForPost As Boolean

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not ckDeduct.Checked And Not ckNoDeduct.Checked Then
            MsgBox("Select a layout option", MsgBoxStyle.Critical, "Make a Selection")
            Exit Sub
        End If

        ' If both boxes are checked, the deduct choice wins.
        DeductForPost = ckDeduct.Checked

        Me.Close()
    End Sub
End Class
