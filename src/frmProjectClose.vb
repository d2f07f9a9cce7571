''' <summary>
''' Copies the status combo text and reason text into public fields on Button1, then closes.
''' </summary>
Public Class frmProjectClose
    Public status As String
    Public reason As String
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.status = cmbStatus2.Text
        Me.reason = txtReason.Text
        Me.Close()
    End Sub
End Class
