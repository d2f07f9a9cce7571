''' <summary>
''' Edits a group of order options held in mPacific and mAtlantic. The load handler fills the
''' controls from those shared values, Save writes them back and closes, and Cancel closes without
''' writing. Validating handlers keep the quantity between 1 and qtyLimit and, while the curb
''' leveler is checked, the curb level at 5/16 (0.3125) or more.
''' </summary>
Public Class frmCaribbeanOptions

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus forward, wrapping from the last control to the first, and is kept
            ' from reaching the focused control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tQty.Text = CStr(mPacific.UnitQty)
        cmbOptionKD.SelectedItem = mPacific.optGlazedKD
        cmbHdrFab.SelectedIndex = mPacific.HeaderFab
        cmbChanFab.SelectedIndex = mPacific.ChannelFab
        ckCurbLeveler.Checked = mAtlantic.curbLeveler
        cmbCurbLevelVal.Text = mAtlantic.curbLevelVal

    End Sub

    Private Sub tQty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tQty.Validating
        ' The sign is dropped, so -3 passes as 3, the same value Save stores.
        Dim Q As Double = Math.Abs(dbl(sender.text))
        If Q < 1 Or Q > qtyLimit Then
            MsgBox("Enter Quantity between 1 and " & qtyLimit)
            e.Cancel = True
        End If
    End Sub

    Private Sub ckCurbLeveler_CheckedChanged(sender As Object, e As EventArgs) Handles ckCurbLeveler.CheckedChanged
        If ckCurbLeveler.Checked = True Then
            cmbCurbLevelVal.Enabled = True
            cmbCurbLevelVal.Focus()
            ' After checking, the "0" fails the 5/16 rule, so focus cannot leave the combo until a
            ' value of 0.3125 or more is entered.
            cmbCurbLevelVal.Text = "0"
        Else
            cmbCurbLevelVal.Enabled = False
            cmbCurbLevelVal.Text = "0"

        End If
    End Sub

    Private Sub cmbCurbLevelVal_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbCurbLevelVal.Validating
        ' curb level value cannot be less than 5/16
        If ckCurbLeveler.Checked And Decm(cmbCurbLevelVal.Text) < 0.3125 Then
            MsgBox("Curb Leveler value cannot be less than 5/16")
            e.Cancel = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' CInt rounds to the nearest whole number, for example 2.6 becomes 3.
        mPacific.UnitQty = CInt(Math.Abs(dbl(tQty.Text)))
        mPacific.optGlazedKD = CStr(cmbOptionKD.SelectedItem)
        mPacific.HeaderFab = CType(cmbHdrFab.SelectedIndex, mPacific.hdrFab)
        mPacific.ChannelFab = CType(cmbChanFab.SelectedIndex, mPacific.chanFab)
        mAtlantic.curbLeveler = ckCurbLeveler.Checked
        mAtlantic.curbLevelVal = cmbCurbLevelVal.Text

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
