''' <summary>
''' Copies quantity, clip, fabrication and curb leveler settings from mPacific and mAtlantic into
''' the controls on load, and writes them back only when Save is clicked, while Cancel closes
''' without writing. Enter moves focus to the next control. The Validating handlers keep focus on a
''' box until its value is within range.
''' </summary>
Public Class frmCarHybOptions
    '160908 - Created new form for HYB Clips

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Makes Enter act like Tab, moving forward through tab-stop controls and wrapping at
            ' the end.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles Me.Load

        tQty.Text = mPacific.UnitQty
        ckCompressClips.Checked = mPacific.optCompressClip
        cmbOptionKD.SelectedItem = mPacific.optGlazedKD
        ' The stored integers are used directly as list positions, so each list's item order must
        ' match the stored values.
        cmbHdrFab.SelectedIndex = mPacific.HeaderFab
        cmbChanFab.SelectedIndex = mPacific.ChannelFab
        cmbGTWoption.SelectedIndex = mPacific.optGTW
        cmbBlockOption.SelectedIndex = mPacific.optSettingBlock

        ckCurbLeveler.Checked = mAtlantic.curbLeveler
        cmbCurbLevelVal.Text = mAtlantic.curbLevelVal
    End Sub

    Private Sub tQty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        ' Abs turns an entry of -3 into 3, so negative input is accepted as positive.
        Dim q As Double = (Math.Abs(dbl(sender.text)))

        If q < 1 Or q > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub

    Private Sub ckCurbLeveler_CheckedChanged(sender As Object, e As EventArgs) Handles ckCurbLeveler.CheckedChanged
        If ckCurbLeveler.Checked Then
            cmbCurbLevelVal.Enabled = True
            cmbCurbLevelVal.Focus()
            ' Both branches reset the value to "0". Once checked, 0 fails the 5/16 check, so the
            ' user must enter a value.
            cmbCurbLevelVal.Text = "0"
        Else
            cmbCurbLevelVal.Enabled = False
            cmbCurbLevelVal.Text = "0"
        End If
    End Sub

    Private Sub cmbCurbLevelVal_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles cmbCurbLevelVal.Validating
        ' The minimum applies only while the leveler is checked, so the "0" stored when unchecked
        ' passes. 5/16 is 0.3125.
        If ckCurbLeveler.Checked And Decm(cmbCurbLevelVal.Text) < (5 / 16) Then
            MsgBox("Curb Leveler value cannot be less than 5/16")
            e.Cancel = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' CInt rounds half to even, so 2.5 becomes 2.
        mPacific.UnitQty = CInt(Math.Abs(dbl(tQty.Text)))
        mPacific.optCompressClip = ckCompressClips.Checked
        mPacific.optGlazedKD = cmbOptionKD.SelectedItem
        mPacific.HeaderFab = cmbHdrFab.SelectedIndex
        mPacific.ChannelFab = cmbChanFab.SelectedIndex
        mPacific.optGTW = cmbGTWoption.SelectedIndex
        mPacific.optSettingBlock = cmbBlockOption.SelectedIndex

        mAtlantic.curbLeveler = ckCurbLeveler.Checked
        mAtlantic.curbLevelVal = cmbCurbLevelVal.Text

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
