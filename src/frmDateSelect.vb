''' <summary>
''' Lets the caller pick one or two dates. The second picker shows only when dt2Label has text, and
''' OK copies the pickers' text into thisDT1 and thisDT2.
''' </summary>
Public Class frmDateSelect
    Public thisDT1 As String = ""
    Public thisDT2 As String = ""
    Private Sub frmDateSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dt2.Visible = dt2Label.Text <> ""
        dt2Label.Visible = dt2Label.Text <> ""
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        thisDT1 = dt1.Text
        If dt2.Visible Then
            thisDT2 = dt2.Text
        End If
        Close()
    End Sub

End Class
