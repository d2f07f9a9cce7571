''' <summary>
''' Edits a set of Atlantic unit options kept in shared variables. Load copies the values into the
''' controls, and the CheckedChanged handlers keep the no-door, trapped and beauty bar choices
''' consistent with each other. The Validating handlers block out-of-range entries, and Save writes
''' the controls back. wasPanelOnly records the no-door state at load, so the base dialog opens only
''' when no-door is newly turned on. Save then uses the answer kept in panelOnlyBase to adjust
''' selections on frmAtlantic, while Cancel closes without writing anything back.
''' </summary>
Public Class frmAtlanticOptions
    Private wasPanelOnly As Boolean
    Private panelOnlyBase As AtlPanelOnlyBaseOpts

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab, and suppressing the key press stops the Enter from also
            ' reaching the focused control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

#Region "Form Processing"
    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'calls up form setting
        If inhouse Then cmbOptionKD.Items.Add("Door Only")
        ' These items are added before SelectedItem is assigned, so a saved option matching one of
        ' them can be selected.
        If inhouse Then cmbOptionKD.Items.Add("Setup Only")
        If inhouse Then cmbOptionKD.Items.Add("Panel Glass Only")

        ' This is taken before ckNoDoor is set, so the CheckedChanged fired by that assignment
        ' sees wasPanelOnly equal to noDoor and does not open the base dialog during load.
        wasPanelOnly = noDoor

        tQty.Text = UnitQty
        cmbOptionKD.SelectedItem = optGlazedKD
        ' Setting this can fire ckNoDoor_CheckedChanged, which clears the trapped and beauty bar
        ' controls, so their saved values must be assigned after it.
        ckNoDoor.Checked = noDoor
        ckTrapped.Checked = trapped
        cmbTrappedDed.Text = trappedDed
        ckBeautyBar.Checked = BeautyBar
        ckBeautyBar2.Checked = BeautyBar2
        txtBB.Text = BB_length

        cmbHdrFab.SelectedIndex = HeaderFab
        cmbChanFab.SelectedIndex = ChannelFab

        ckCurbLeveler.Checked = curbLeveler
        cmbCurbLevelVal.Text = curbLevelVal

        If theVill Then
            PnlOnly.Enabled = False
            cmbHdrFab.Enabled = False
            cmbChanFab.Enabled = False
        End If

    End Sub

    Private Sub tQty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        Dim QtyUnits As Double = Math.Abs(dbl(sender.text))
        ' Math.Abs lets a negative entry pass, so "-4" is accepted and saved as 4, while "0.5"
        ' fails the lower bound.
        If QtyUnits < 1 Or QtyUnits > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub

    Private Sub ckNoDoor_CheckedChanged(sender As Object, e As EventArgs) Handles ckNoDoor.CheckedChanged
        If ckNoDoor.Checked = False Then
            ckTrapped.Enabled = False
            ckTrapped.Checked = False
            cmbTrappedDed.Enabled = False
            ' Index 0 is the reset value for the deduction, also used by the trapped and beauty
            ' bar handlers.
            cmbTrappedDed.SelectedIndex = 0
            ckBeautyBar.Enabled = False
            ckBeautyBar.Checked = False
            ckBeautyBar2.Enabled = False
            ckBeautyBar2.Checked = False
            txtBB.Enabled = False
            txtBB.Text = 0
        Else
            ckTrapped.Enabled = True
            cmbTrappedDed.Enabled = True
            ckBeautyBar.Enabled = True
            ' The second beauty bar stays available only while the first is checked.
            ckBeautyBar2.Enabled = ckBeautyBar.Checked
            txtBB.Enabled = True
            txtBB.Text = 0

            ' The dialog opens each time no-door is checked in a session that started without it,
            ' and each answer replaces the one stored before.
            If wasPanelOnly = False Then
                frmAtlPanelOnlyBase.ShowDialog()
                panelOnlyBase = frmAtlPanelOnlyBase.thisOption
                frmAtlPanelOnlyBase.Dispose()
            End If
        End If
    End Sub

    Private Sub ckCurbLeveler_CheckedChanged(sender As Object, e As EventArgs) Handles ckCurbLeveler.CheckedChanged
        If ckCurbLeveler.Checked Then
            cmbCurbLevelVal.Enabled = True
            cmbCurbLevelVal.Focus()
            ' With the leveler on, the "0" fails the 5/16 minimum in cmbCurbLevelVal_Validating,
            ' so a real value must be entered before focus can leave.
            cmbCurbLevelVal.Text = "0"
        Else
            cmbCurbLevelVal.Enabled = False
            cmbCurbLevelVal.Text = "0"
        End If
    End Sub

    Private Sub cmbCurbLevelVal_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbCurbLevelVal.Validating
        ' For example, 0.25 is rejected while 0.3125 passes.
        If ckCurbLeveler.Checked And Decm(cmbCurbLevelVal.Text) < 5 / 16 Then
            MsgBox("Curb Leveler value cannot be less than 5/16")
            e.Cancel = True
        End If
    End Sub

    Private Sub ckTrapped_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckTrapped.CheckedChanged
        If ckTrapped.Checked Then
            cmbTrappedDed.Enabled = True
            ckBeautyBar.Checked = False
            ckBeautyBar.Enabled = False
            ckBeautyBar2.Checked = False
            ckBeautyBar2.Enabled = False
            txtBB.Enabled = False
            txtBB.Text = 0
        Else
            cmbTrappedDed.SelectedIndex = 0
            ckBeautyBar.Enabled = True
            ckBeautyBar2.Enabled = ckBeautyBar.Checked
            txtBB.Enabled = True
            txtBB.Text = 0
        End If
    End Sub

    Private Sub ckBeautyBar_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckBeautyBar.CheckedChanged
        If ckBeautyBar.Checked Then
            ckBeautyBar2.Enabled = True
            ckTrapped.Checked = False
            ckTrapped.Enabled = False
            cmbTrappedDed.Enabled = False
            cmbTrappedDed.SelectedIndex = 0
            ' This defaults the length to doorHeight, which is the smallest value txtBB_Validating
            ' accepts.
            txtBB.Text = doorHeight
        Else
            ckBeautyBar2.Checked = False
            ckBeautyBar2.Enabled = False
            ' Trapped is re-enabled only when no-door is checked, matching
            ' ckNoDoor_CheckedChanged.
            ckTrapped.Enabled = ckNoDoor.Checked
            cmbTrappedDed.Enabled = ckNoDoor.Checked
            txtBB.Enabled = True
            txtBB.Text = 0
        End If
    End Sub

    Private Sub txtBB_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBB.Validating
        If ckBeautyBar.Checked And dbl(txtBB.Text) < doorHeight Then
            MsgBox("Beauty Bar length cannot be shorter than the panel height")
            e.Cancel = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' CInt rounds a fractional quantity, so 2.5 becomes 2 under banker's rounding.
        UnitQty = CInt(Math.Abs(dbl(tQty.Text)))
        optGlazedKD = cmbOptionKD.SelectedItem
        noDoor = ckNoDoor.Checked
        trapped = ckTrapped.Checked
        trappedDed = cmbTrappedDed.Text
        BeautyBar = ckBeautyBar.Checked
        BeautyBar2 = ckBeautyBar2.Checked
        BB_length = txtBB.Text

        HeaderFab = cmbHdrFab.SelectedIndex
        ChannelFab = cmbChanFab.SelectedIndex

        curbLeveler = ckCurbLeveler.Checked
        curbLevelVal = cmbCurbLevelVal.Text

        ' The curb and base selections are changed only when no-door was turned on in this
        ' session, not when it was already set at load.
        If wasPanelOnly = False And noDoor Then
            ' Base sets curb index 0, Thold sets curb index 2 and base index 0, and None sets both
            ' to index 2.
            If panelOnlyBase = AtlPanelOnlyBaseOpts.Base Then
                frmAtlantic.cmbCurb.SelectedIndex = 0
            End If

            If panelOnlyBase = AtlPanelOnlyBaseOpts.Thold Then
                'curb has to be replaced with a threshold
                frmAtlantic.cmbCurb.SelectedIndex = 2
                frmAtlantic.cmbBaseL.SelectedIndex = 0
            End If

            If panelOnlyBase = AtlPanelOnlyBaseOpts.None Then
                frmAtlantic.cmbCurb.SelectedIndex = 2
                frmAtlantic.cmbBaseL.SelectedIndex = 2
            End If
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region
End Class
