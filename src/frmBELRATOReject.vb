Public Class frmBELRATOReject
    ''' <summary>
    ''' This stays empty unless Reject is pressed with a reason. Read it after the dialog closes.
    ''' </summary>
    Public reason As String = ""

    Private Sub frmBELRATOReject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnReject_Click(sender As Object, e As EventArgs) Handles btnReject.Click
        If txtReason.Text.Trim = "" Then
            MsgBox("Reject reason required", MsgBoxStyle.Exclamation, "Reject")
            txtReason.Focus()
            Exit Sub
        End If
        reason = txtReason.Text.Trim
        Me.Close()
    End Sub
End Class
