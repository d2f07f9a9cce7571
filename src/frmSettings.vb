''' <summary>
''' Unit settings of the configuration being edited: where hinges, clamps and clips sit, which
''' clamp layout and GTW clamp fabrication are used, and the panel-width bands for automatic
''' clamps. It edits the mPacific globals, which the configuration saves with itself.
''' </summary>
Public Class frmSettings

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor

        txtHngTop.Text = CStr(HngEdgeTop)
        txtHngBtm.Text = CStr(HngEdgeBtm)
        txtClipEdge.Text = CStr(vClampEdge)
        ' The combos list the first twelve GTWFabOptions in enum order; any other value is kept.
        If GTW_Standard < cmbGTW_Standard.Items.Count Then cmbGTW_Standard.SelectedIndex = GTW_Standard
        If GTW_Offset < cmbGTW_Offset.Items.Count Then cmbGTW_Offset.SelectedIndex = GTW_Offset

        If twoWallOneBtm Then
            TwoWall.Checked = True
        ElseIf twoWallTwoBtm Then
            TwoBtmAndWall.Checked = True
        Else
            TwoBtm.Checked = True
        End If

        ckAutoClamp.Checked = AutoClamps
        ckTop.Checked = AutoClampTop
        ckBtm.Checked = AutoClampBtm
        ckWall.Checked = AutoClampWall
        ckSeat.Checked = AutoClampSeat

        txtMin0.Text = CStr(hClampMin0)
        txtMin1.Text = CStr(hClampMin1)
        txtMin2.Text = CStr(hClampMin2)
        txtMin3.Text = CStr(hClampMin3)
        txtEdge1.Text = CStr(hClampEdge1)
        txtEdge2.Text = CStr(hClampEdge2)
        txtEdge3.Text = CStr(hClampEdge3)
        showAutoClamp()
    End Sub

    Private Sub txtMin3_TextChanged(sender As Object, e As EventArgs) Handles txtMin3.TextChanged
        ' The last band starts where the one above it ends.
        txtPrev.Text = txtMin3.Text
    End Sub

    Private Sub ckAutoClamp_CheckedChanged(sender As Object, e As EventArgs) Handles ckAutoClamp.CheckedChanged
        showAutoClamp()
    End Sub

    Private Sub showAutoClamp()
        ckTop.Enabled = ckAutoClamp.Checked
        ckBtm.Enabled = ckAutoClamp.Checked
        ckWall.Enabled = ckAutoClamp.Checked
        ckSeat.Enabled = ckAutoClamp.Checked
    End Sub

    ''' <summary>
    ''' Every box must hold a measure (decimal or fraction such as 8 1/2), and the width bands
    ''' must rise from top to bottom.
    ''' </summary>
    Private Function validEntries() As Boolean
        For Each t As TextBox In {txtHngTop, txtHngBtm, txtClipEdge, txtMin0, txtMin1, txtMin2, txtMin3, txtEdge1, txtEdge2, txtEdge3}
            If t.Text.Trim = "" OrElse Decm(t.Text) < 0 OrElse (Decm(t.Text) = 0 And Not IsNumeric(t.Text)) Then
                MsgBox("Enter a measure in inches", MsgBoxStyle.Exclamation, "Unit Settings")
                t.Focus()
                Return False
            End If
        Next
        If Not (Decm(txtMin0.Text) <= Decm(txtMin1.Text) And Decm(txtMin1.Text) <= Decm(txtMin2.Text) And Decm(txtMin2.Text) <= Decm(txtMin3.Text)) Then
            MsgBox("Panel widths must increase from one line to the next", MsgBoxStyle.Exclamation, "Unit Settings")
            txtMin0.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not validEntries() Then Exit Sub

        HngEdgeTop = Decm(txtHngTop.Text)
        HngEdgeBtm = Decm(txtHngBtm.Text)
        vClampEdge = Decm(txtClipEdge.Text)
        If cmbGTW_Standard.SelectedIndex > -1 Then GTW_Standard = CType(cmbGTW_Standard.SelectedIndex, mPacific.GTWFabOptions)
        If cmbGTW_Offset.SelectedIndex > -1 Then GTW_Offset = CType(cmbGTW_Offset.SelectedIndex, mPacific.GTWFabOptions)

        twoWallOneBtm = TwoWall.Checked
        twoWallTwoBtm = TwoBtmAndWall.Checked

        AutoClamps = ckAutoClamp.Checked
        AutoClampTop = ckTop.Checked
        AutoClampBtm = ckBtm.Checked
        AutoClampWall = ckWall.Checked
        AutoClampSeat = ckSeat.Checked

        hClampMin0 = Decm(txtMin0.Text)
        hClampMin1 = Decm(txtMin1.Text)
        hClampMin2 = Decm(txtMin2.Text)
        hClampMin3 = Decm(txtMin3.Text)
        hClampEdge1 = Decm(txtEdge1.Text)
        hClampEdge2 = Decm(txtEdge2.Text)
        hClampEdge3 = Decm(txtEdge3.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
