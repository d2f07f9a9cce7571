''' <summary>
''' Edits the shared settings UnitQty and optGlazedKD. Load copies them into the controls, tQty's
''' Validating handler keeps the quantity between 1 and qtyLimit, and Save writes the control values
''' back before closing. Enter moves focus to the next control like Tab, and F1 opens frmHelpSearch.
''' </summary>
Public Class frmEuroOptions

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Handle Enter key as Tab
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.F1 Then
            frmHelpSearch.Show()
        End If
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tQty.Text = UnitQty
        cmbOptionKD.SelectedItem = optGlazedKD
        ' Clicking Cancel does not validate tQty, so an out-of-range quantity cannot block leaving
        ' the form.
        btnCancel.CausesValidation = False
    End Sub

    Private Sub tQty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        ' The sign is dropped before the range check, so -5 passes as 5 while 0.5 fails the lower
        ' bound.
        Dim intUnitQty As Double = Math.Abs(dbl(sender.text))
        If intUnitQty < 1 Or intUnitQty > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Math.Abs is applied here as in validation, so the saved value is the one that was
        ' checked.
        UnitQty = Math.Abs(dbl(tQty.Text))
        optGlazedKD = cmbOptionKD.SelectedItem
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.AutoValidate = AutoValidate.Disable
        Me.Close()
    End Sub
End Class
