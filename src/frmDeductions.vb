''' <summary>
''' Lets the user edit a set of deduction values held outside this class. On load, each combo box
''' and ckOutside is filled from its matching ded variable, and Save copies every value back before
''' closing. Cancel closes without copying, so edits are dropped. Menu items write preset fractions
''' into cmbBHI and cmbTHI, and three labels open that menu. showPnlHeavy must be set before the
''' form loads.
''' </summary>
Public Class frmDeductions

    ''' <summary>
    ''' Read only in Load, so changing it after the form is shown has no effect. It defaults to
    ''' showing pnlHeavy.
    ''' </summary>
    Public showPnlHeavy As Boolean = True


    Private Sub frmDeductions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ckOutside appears only when Programmer() returns True, but its value is still loaded and
        ' saved either way.
        ckOutside.Visible = Programmer()

        ckOutside.Checked = dedOutside
        cmbFB.Text = dedFB
        cmbSB.Text = dedSB
        cmbOb.Text = dedOB
        cmbPV.Text = dedPV
        cmbBtmH.Text = dedBtm
        cmbBtmP.Text = dedBtmP
        cmbStr.Text = dedStr
        cmbTop.Text = dedTop
        cmbHS.Text = dedHS
        cmbSL.Text = dedSL
        cmbSW.Text = dedSW
        cmbDD.Text = dedDD
        cmbWCL.Text = dedWCL
        cmbWCP.Text = dedWCP
        cmbWHI.Text = dedWHI
        cmbWLO.Text = dedWLO
        cmbWNO.Text = dedWNO
        cmbWHD.Text = dedWHD
        cmbBCL.Text = dedBCL
        cmbBCP.Text = dedBCP
        cmbBHI.Text = dedBHI
        cmbBLO.Text = dedBLO
        cmbBNO.Text = dedBNO
        cmbTCL.Text = dedTCL
        cmbTCP.Text = dedTCP
        cmbTHI.Text = dedTHI

        pnlHeavy.Visible = showPnlHeavy

    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Copies each control back in the same pairing that Load uses. A control added to one
        ' handler must also be added to the other, or its value will not round-trip.
        dedOutside = ckOutside.Checked
        dedFB = cmbFB.Text
        dedSB = cmbSB.Text
        dedOB = cmbOb.Text
        dedPV = cmbPV.Text
        dedBtm = cmbBtmH.Text
        dedBtmP = cmbBtmP.Text
        dedStr = cmbStr.Text
        dedTop = cmbTop.Text
        dedHS = cmbHS.Text
        dedSL = cmbSL.Text
        dedSW = cmbSW.Text
        dedDD = cmbDD.Text
        dedWCL = cmbWCL.Text
        dedWCP = cmbWCP.Text
        dedWHI = cmbWHI.Text
        dedWLO = cmbWLO.Text
        dedWNO = cmbWNO.Text
        dedWHD = cmbWHD.Text
        dedBCL = cmbBCL.Text
        dedBCP = cmbBCP.Text
        dedBHI = cmbBHI.Text
        dedBLO = cmbBLO.Text
        dedBNO = cmbBNO.Text
        dedTCL = cmbTCL.Text
        dedTCP = cmbTCP.Text
        dedTHI = cmbTHI.Text

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub mnuLiftDrop_Click(sender As Object, e As EventArgs) Handles mnuLiftDrop.Click
        ' These presets change only the two combo boxes. Nothing reaches the ded variables until
        ' Save is clicked.
        cmbBHI.Text = "1/2"
        cmbTHI.Text = "1/2"
    End Sub

    Private Sub mnuSlideIn_Click(sender As Object, e As EventArgs) Handles mnuSlideIn.Click
        cmbBHI.Text = "5/16"
        cmbTHI.Text = "5/16"
    End Sub

    Private Sub mnuSetDefault_Click(sender As Object, e As EventArgs) Handles mnuSetDefault.Click
        cmbBHI.Text = "3/16"
        cmbTHI.Text = "5/16"
    End Sub

    Private Sub lblBtm_MouseDown(sender As Object, e As MouseEventArgs) Handles lblBtmDeduct.MouseDown, lblTopDeduct.MouseDown, lblLiftDrop.MouseDown
        ' sender is typed Object, so .name is resolved at run time. lblLiftDrop opens the menu on
        ' any mouse button, while the other two labels open it only on a right-click, at the point
        ' clicked on that label.
        If sender.name = "lblLiftDrop" Then
            Popup.Show(sender, e.Location)
        Else
            If e.Button = MouseButtons.Right Then
                Popup.Show(sender, e.Location)
            End If
        End If
    End Sub
End Class
