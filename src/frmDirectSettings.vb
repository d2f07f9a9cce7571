''' <summary>
''' Edits the global glass fabrication standard stored in mPacific.GTW_Standard: Load copies it into
''' the combo box, Save writes the selection back and closes, and Cancel closes without writing. Two
''' buttons open the fabrication detail dialog, and the help icon opens a cutout diagram.
''' </summary>
Public Class frmDirectSettings

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next tab-stop control, wrapping at the end, and the keypress is
        ' suppressed.
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmDirectSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo index is used directly as the enum value, so the item order must match
        ' GTWFabOptions.
        cmbGTW_Standard.SelectedIndex = mPacific.GTW_Standard
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        mPacific.GTW_Standard = CType(cmbGTW_Standard.SelectedIndex, QE_Creator.mPacific.GTWFabOptions)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub GlasFab_Click(sender As Object, e As EventArgs) Handles GlasFab.Click
        frmFabrication.ShowDialog()
        ' Disposing the default instance makes the next access create a fresh form.
        frmFabrication.Dispose()
    End Sub

    Private Sub NotchHelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles NotchHelpIcon.DoubleClick
        Dim link As String = url & "Documents/Clamp_Cutouts.jpg"
        openLink(link)
    End Sub

    Private Sub btnFabDetail_Click(sender As Object, e As EventArgs) Handles btnFabDetail.Click
        frmFabrication.ShowDialog()
        frmFabrication.Dispose()
    End Sub
End Class
