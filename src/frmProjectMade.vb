''' <summary>
''' Dialog for changing a project's made quantity: the caller sets serial and qty before showing it,
''' and Save turns the entered number and the chosen option into a signed change, checks it, asks
''' for confirmation, then applies it through dbProjectAddMadeQty.
''' </summary>
Public Class frmProjectMade 

    Public serial As String
    Public qty As String

    Private Sub frmProjectMade_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblMade.Text = CStr(qty)
        txtQty.Text = "0"

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Dim nn As Integer
        Dim s As String

        ' b1 treats the entry as the new total (qty 10, entry 7 gives nn = -3), b2 adds the entry
        ' and b3 subtracts it; with no option checked nothing happens.
        If b1.Checked = True Then
            nn = CInt(dbl(txtQty.Text) - qty)
        ElseIf b2.Checked = True Then
            nn = CInt(dbl(txtQty.Text))
        ElseIf b3.Checked = True Then
            nn = CInt(-dbl(txtQty.Text))
        Else
            Return
        End If

        s = "This will change the Made Qty from " & qty & " to " & CStr(qty + nn) & vbCrLf

        ' The new total is checked before the confirmation prompt.
        If qty + nn < 0 Then
            MsgBox(s & "Setting Made Qty to less than Zero is not allowed", vbCritical, "Quantity Error")
            Exit Sub
        End If

        If MsgBox(s & "Continue ?", vbOKCancel, "Change Made Quantity") = vbCancel Then Exit Sub

        Dim q As String

        ' A zero change skips the database call but still closes the form.
        If nn <> 0 Then
            q = CStr(dbProjectAddMadeQty(serial, nn))
            ' The public qty field takes the returned value, so it can be read after the form
            ' closes.
            qty = q
        End If

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
