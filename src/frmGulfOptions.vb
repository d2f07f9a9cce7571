''' <summary>
''' A small options form that loads the shared quantity, glazed KD option and header fabrication
''' index into its controls, and writes them back only on Save.
''' </summary>
Public Class frmGulfOptions

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Return behaves like Tab: focus moves forward through tab stops without wrapping, and
            ' the key is suppressed so it does nothing else.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub


    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The in-house items are added before gulGlazedKD is selected, so a stored in-house choice
        ' can match.
        If inhouse Then cmbOptionKD.Items.Add("Setup Only")
        If inhouse Then cmbOptionKD.Items.Add("Doors Only")
        If inhouse Then cmbOptionKD.Items.Add("L-Door Only")
        If inhouse Then cmbOptionKD.Items.Add("R-Door Only")
        tQty.Text = UnitQty
        cmbOptionKD.SelectedItem = gulGlazedKD
        cmbHdrFab.SelectedIndex = HeaderFab
    End Sub

    ''' <summary>
    ''' Math.Abs makes a negative entry count as its positive size. Anything below 1 or above
    ''' qtyLimit cancels, which keeps focus in the box.
    ''' </summary>
    Private Sub tQty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        Dim qty As Double = Math.Abs(dbl(sender.text))
        If qty < 1 Or qty > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Uses the same Math.Abs as validation, so an entry of -3 is saved as 3.
        UnitQty = Math.Abs(dbl(tQty.Text))
        gulGlazedKD = cmbOptionKD.SelectedItem
        HeaderFab = cmbHdrFab.SelectedIndex
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closes without writing anything back, so the shared values stay as they were.
        Me.Close()
    End Sub
End Class
