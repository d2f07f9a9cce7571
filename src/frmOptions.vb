''' <summary>
''' Additional unit options of the Pacific series: quantity, glazed/KD build, cutting and clamp
''' choices, and the door seal, striker, sweep and dam. The choices are the mPacific globals.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Enter acts like Tab and moves focus forward through tab stops without wrapping past the last
    ''' control. Suppressing the key press keeps the Enter key from reaching the focused control.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        ' These in-house choices must be added before the saved KD value is selected below, so
        ' that a saved in-house value can be matched.
        If inhouse Then cmbOptionKD.Items.Add("Door Only")
        If inhouse Then cmbOptionKD.Items.Add("Setup Only")
        If inhouse Then cmbOptionKD.Items.Add("Panel Glass Only")
        ' Seal lists follow the sealOpt order, so the index is the stored value.
        For Each s As mPacific.sealOpt In [Enum].GetValues(GetType(mPacific.sealOpt))
            cmbHngSeal.Items.Add(sealOpt_toString(s))
            cmbDrStrike.Items.Add(sealOpt_toString(s))
        Next

        tQty.Text = UnitQty
        cmbOptionKD.SelectedItem = optGlazedKD
        ' These combos are set by index, so their list order must match the stored numbers. An
        ' index past the end of the list throws an error.
        cmbHdrFab.SelectedIndex = HeaderFab
        cmbChanFab.SelectedIndex = ChannelFab
        cmbGTWoption.SelectedIndex = optGTW
        cmbBlockOption.SelectedIndex = optSettingBlock
        cmbHngSeal.SelectedIndex = optHingeSeal
        cmbDrStrike.SelectedIndex = optDoorStriker
        cmbDrSweep.SelectedItem = optDoorSweep
        cmbDrDam.SelectedItem = optDoorDam
        ckCompressClips.Checked = optCompressClip
        ckOptExcludeHinge.Checked = optExcludeHinge
    End Sub

    Private Sub tQty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        ' Abs lets a negative entry through, so "-3" passes as 3. Cancelling keeps focus in the
        ' box until the quantity is within 1 to qtyLimit.
        Dim q As Double = Math.Abs(dbl(sender.text))
        If q < 1 Or q > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' CInt rounds, so a valid 2.5 is saved as 2.
        UnitQty = CInt(Math.Abs(dbl(tQty.Text)))
        ' When nothing is selected, the item-based options keep their old values, while the
        ' index-based options below store -1.
        If cmbOptionKD.SelectedIndex > -1 Then optGlazedKD = cmbOptionKD.SelectedItem
        HeaderFab = cmbHdrFab.SelectedIndex
        ChannelFab = cmbChanFab.SelectedIndex
        optGTW = cmbGTWoption.SelectedIndex
        optSettingBlock = cmbBlockOption.SelectedIndex
        optHingeSeal = cmbHngSeal.SelectedIndex
        optDoorStriker = cmbDrStrike.SelectedIndex
        If cmbDrSweep.SelectedIndex > -1 Then optDoorSweep = cmbDrSweep.SelectedItem
        If cmbDrDam.SelectedIndex > -1 Then optDoorDam = cmbDrDam.SelectedItem
        optCompressClip = ckCompressClips.Checked
        optExcludeHinge = ckOptExcludeHinge.Checked
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing any of the globals, so every option stays as it was.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
