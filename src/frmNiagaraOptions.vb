''' <summary>
''' Edits shared option values in a dialog: Load copies each value into its control, Save copies the
''' controls back and closes, and Cancel closes with the values untouched. Combo choices are stored
''' by position, except the KD option, which is stored as the item itself.
''' </summary>
Public Class frmNiagaraOptions
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab, moving to the next tab-stop control and wrapping from last to
            ' first; suppressing the key press keeps Enter from reaching the control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tQty.Text = UnitQty
        Me.cmbOptionKD.SelectedItem = optGlazedKD
        Me.ckCompressClips.Checked = optCompressClip
        ' Each value stored by index must match the order of its combo's items.
        cmbChanFab.SelectedIndex = ChannelFab
        cmbBlockOption.SelectedIndex = optSettingBlock
        cmbGTWoption.SelectedIndex = optGTW
    End Sub

    Private Sub tQty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        Dim qty As Double = Math.Abs(dbl(sender.text))
        ' A negative entry counts as its size, as Save stores it; setting Cancel keeps focus in
        ' the box.
        If qty < 1 Or qty > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        UnitQty = Math.Abs(dbl(tQty.Text))
        optGlazedKD = cmbOptionKD.SelectedItem
        optCompressClip = ckCompressClips.Checked
        ChannelFab = cmbChanFab.SelectedIndex
        optSettingBlock = cmbBlockOption.SelectedIndex
        optGTW = cmbGTWoption.SelectedIndex
        Me.Close()
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
