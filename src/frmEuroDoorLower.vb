''' <summary>
''' Picks a value from 0 to 3 in eighths and keeps it in the shared egDoorBelowCurb; Reset sets it
''' to 0, and Cancel leaves it unchanged.
''' </summary>
Public Class frmEuroDoorLower

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control instead of being typed.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmEuroDoorLower_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Gives 25 entries, from 0 up to 24 × 0.125 = 3.
        For i = 0 To 24
            cmbVal.Items.Add(i * 0.125)
        Next

        cmbVal.Text = egDoorBelowCurb

    End Sub

    Private Sub lblReset_Click(sender As Object, e As EventArgs) Handles lblReset.Click

        egDoorBelowCurb = 0

        Me.Close()

    End Sub

    Private Sub btnSave_Click(sender As Object, ev As EventArgs) Handles btnSave.Click

        ' Text typed into the combo is accepted even when it is not a listed step.
        egDoorBelowCurb = CSng(cmbVal.Text)

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub
End Class
