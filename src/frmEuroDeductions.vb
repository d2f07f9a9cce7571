''' <summary>
''' A dialog for editing the fraction-text deduction values held in the shared ded fields, with one
''' combo box per value. On load each box is filled from its field, and labels are highlighted for
''' the current wall and bottom styles. Save copies every box's text back to its field and closes.
''' Cancel closes without copying, so edits reach the fields only through Save.
''' </summary>
Public Class frmEuroDeductions

    Private Sub frmDeductions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cmbBtm.Text = dedBtm
        cmbWCL.Text = dedWCL
        cmbWCP.Text = dedWCP
        cmbWTL.Text = dedWTall
        cmbWHI.Text = dedWHI
        cmbWLO.Text = dedWLO
        cmbWNO.Text = dedWNO

        cmbBCL.Text = dedBCL
        cmbBCP.Text = dedBCP
        cmbBTL.Text = dedBTall
        cmbBHI.Text = dedBHI
        cmbBLO.Text = dedBLO
        cmbBNO.Text = dedBNO


        ' Runs after the boxes are filled; it only recolours labels and never changes a value.
        highlightDeductions()

    End Sub

    Private Sub highlightDeductions()
        lblBTM.BackColor = Color.Lime
        ' The bottom label is always marked, but the style labels are marked only when egFixed is
        ' set.
        If egFixed Is Nothing Then Exit Sub

        ' Yellow marks the wall label whose style equals atWall.
        If atWall = m3dPanel.PanelStyles.Clamp Then lblWCL.BackColor = Color.Yellow
        If atWall = m3dPanel.PanelStyles.Clip Then lblWCP.BackColor = Color.Yellow
        If atWall = m3dPanel.PanelStyles.Hi Then lblWHI.BackColor = Color.Yellow
        If atWall = m3dPanel.PanelStyles.Low Then lblWLO.BackColor = Color.Yellow
        If atWall = m3dPanel.PanelStyles.none Then lblWNO.BackColor = Color.Yellow
        If atWall = m3dPanel.PanelStyles.tall Then lblWTL.BackColor = Color.Yellow

        ' Lime marks the bottom label whose style equals atBtm.
        If atBtm = m3dPanel.PanelStyles.Clamp Then lblBCL.BackColor = Color.Lime
        If atBtm = m3dPanel.PanelStyles.Clip Then lblBCP.BackColor = Color.Lime
        If atBtm = m3dPanel.PanelStyles.Hi Then lblBHI.BackColor = Color.Lime
        If atBtm = m3dPanel.PanelStyles.Low Then lblBLO.BackColor = Color.Lime
        If atBtm = m3dPanel.PanelStyles.none Then lblBNO.BackColor = Color.Lime
        If atBtm = m3dPanel.PanelStyles.tall Then lblBTL.BackColor = Color.Lime


    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Each box's current text is stored exactly as shown, whether it was picked from the list
        ' or typed.
        dedBtm = cmbBtm.Text
        dedWCL = cmbWCL.Text
        dedWCP = cmbWCP.Text
        dedWTall = cmbWTL.Text
        dedWHI = cmbWHI.Text
        dedWLO = cmbWLO.Text
        dedWNO = cmbWNO.Text

        dedBCL = cmbBCL.Text
        dedBCP = cmbBCP.Text
        dedBTall = cmbBTL.Text
        dedBHI = cmbBHI.Text
        dedBLO = cmbBLO.Text
        dedBNO = cmbBNO.Text


        Me.Close()


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The fields keep their previous values, even after a Reset.
        Me.Close()
    End Sub

    Private Sub lblReset_Click(sender As Object, e As EventArgs) Handles lblReset.Click
        Dim m As MsgBoxResult = MsgBox("Reset all deductions to defaults?" & vbCrLf & vbCrLf & "Note - This will restore deductions to STANDARD deductions (not Customer Defaults)", MsgBoxStyle.YesNo)
        ' Only Yes changes anything, and only the boxes; the fields stay as they were until Save.
        If m = vbYes Then
            cmbBtm.Text = "3/8"
            cmbWCL.Text = "1/16"
            cmbWCP.Text = "1/8"
            cmbWTL.Text = "1/2"
            cmbWHI.Text = "5/16"
            cmbWLO.Text = "3/16"
            cmbWNO.Text = "1/16"

            cmbBCL.Text = "1/16"
            cmbBCP.Text = "1/8"
            cmbBTL.Text = "5/16"
            cmbBHI.Text = "5/16"
            cmbBLO.Text = "3/16"
            cmbBNO.Text = "1/16"

        End If

    End Sub
End Class
