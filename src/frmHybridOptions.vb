''' <summary>
''' Edits unit options held in shared values outside the form: Load copies them into the controls,
''' the Validating handlers keep focus on a bad quantity or curb leveler entry, and Save writes the
''' controls back before closing, while Cancel closes without writing. The in-house items are added
''' before Load selects optGlazedKD, so a saved in-house choice can be shown.
''' </summary>
Public Class frmHybridOptions

    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab, moving to the next tab-stop control without wrapping past the last
        ' one, and is suppressed so the focused control does not also handle it.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If inhouse Then cmbOptionKD.Items.Add("Door Only")
        If inhouse Then cmbOptionKD.Items.Add("Setup Only")
        If inhouse Then cmbOptionKD.Items.Add("Panel Glass Only")

        tQty.Text = UnitQty
        ckCompressClips.Checked = optCompressClip
        cmbOptionKD.SelectedItem = optGlazedKD
        ' These options are stored as list positions, so reordering the designer items changes
        ' what a saved value means.
        cmbHdrFab.SelectedIndex = HeaderFab
        cmbChanFab.SelectedIndex = ChannelFab
        cmbGTWoption.SelectedIndex = optGTW
        cmbBlockOption.SelectedIndex = optSettingBlock
        ckCurbLeveler.Checked = curbLeveler
        ' This runs after Checked is set, because a change to Checked fires CheckedChanged, which
        ' resets the text to "0".
        cmbCurbLevelVal.Text = curbLevelVal
    End Sub

#Region " Quantity between 1 and qtyLimit "

    Private Sub tQty_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        Dim q As Double
        ' The sign is dropped first, so -3 is checked as 3; values below 1 or above qtyLimit are rejected.
        q = Math.Abs(dbl(sender.text))
        If q < 1 Or q > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub
#End Region


    Private Sub ckCurbLeveler_CheckedChanged(sender As Object, e As EventArgs) Handles ckCurbLeveler.CheckedChanged
        If ckCurbLeveler.Checked Then
            cmbCurbLevelVal.Enabled = True
            cmbCurbLevelVal.Focus()
            cmbCurbLevelVal.Text = "0"
        Else
            cmbCurbLevelVal.Enabled = False
            cmbCurbLevelVal.Text = "0"
        End If
    End Sub

    Private Sub cmbCurbLevelVal_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbCurbLevelVal.Validating
        ' 0.3125 is 5/16, and the check applies only while the box is checked, so the reset "0" is
        ' rejected until a value is entered.
        If ckCurbLeveler.Checked And Decm(cmbCurbLevelVal.Text) < 0.3125 Then
            MsgBox("Curb Leveler value cannot be less than 5/16")
            e.Cancel = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' CInt rounds half to even, so a quantity of 2.5 saves as 2.
        UnitQty = CInt(Math.Abs(dbl(tQty.Text)))
        optCompressClip = ckCompressClips.Checked
        optGlazedKD = cmbOptionKD.SelectedItem
        HeaderFab = cmbHdrFab.SelectedIndex
        ChannelFab = cmbChanFab.SelectedIndex
        optGTW = cmbGTWoption.SelectedIndex
        optSettingBlock = cmbBlockOption.SelectedIndex
        curbLeveler = ckCurbLeveler.Checked
        curbLevelVal = cmbCurbLevelVal.Text
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
