''' <summary>
''' Shows val in the text box for editing and copies the text back into val only when the OK check
''' passes. A caller can therefore read val after the form closes.
''' </summary>
Public Class frmAngle
    Public val As String
    Private Sub frmOutage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtMiter.Text = val
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Zero fails this test and the next, so 0 is accepted along with 5 to 50. For example, 3
        ' is rejected here, while 0 falls through.
        If dbl(txtMiter.Text) > 0 AndAlso (dbl(txtMiter.Text) < 5 Or dbl(txtMiter.Text) > 50) Then
            MsgBox("Enter Angle between 5 and 50", MsgBoxStyle.Critical, "Angle Error")
            txtMiter.Focus()
            Exit Sub
        End If
        If dbl(txtMiter.Text) < 0 Then
            MsgBox("Enter Angle between 5 and 50", MsgBoxStyle.Critical, "Angle Error")
            txtMiter.Focus()
            Exit Sub
        End If
        ' val changes only after validation, so a rejected entry leaves the caller's value as it
        ' was.
        val = txtMiter.Text

        Me.Close()
    End Sub
    Private Sub lblReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReset.Click
        ' Routing through btnOK_Click stores zero in val and closes the form in one click.
        txtMiter.Text = 0
        btnOK_Click(sender, e)
    End Sub
End Class
