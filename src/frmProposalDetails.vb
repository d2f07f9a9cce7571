''' <summary>
''' Edits a proposal's price, validity and included items, held in variables shared outside this
''' class: load copies them into the controls, Save copies them back and sets createProposal, and
''' any other close asks for confirmation first.
''' </summary>
Public Class frmProposalDetails
    Public createProposal As Boolean = False

    'AutoReturn To Next Control 
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter jumps to the next control, except in txtPriceIncludes, where it is left to the
        ' box.
        If e.KeyCode = Keys.Enter And ActiveControl.Name <> "txtPriceIncludes" Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmproposalDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFinalPrice.Text = proposedPrice

        If proposedValid <> "" Then
            intValid.Text = proposedValid
        End If

        If proposedIncludes <> "" Then
            ' Included items are stored separated by ";" and shown one per line, so "A;B" appears
            ' as two lines.
            proposedIncludes = proposedIncludes.Replace(";", vbCrLf)
            txtPriceIncludes.Text = proposedIncludes
        End If
    End Sub

    Private Sub frmProposalDetails_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If createProposal = False Then
            If MsgBox("Close Without Saving", vbYesNo, "Pacific Series") = vbNo Then
                ' Answering No keeps the form open.
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        proposedPrice = txtFinalPrice.Text
        proposedValid = intValid.Text
        proposedIncludes = txtPriceIncludes.Text
        proposedIncludes = proposedIncludes.Replace(vbCrLf, ";")
        ' This must be set before Close so that FormClosing skips the prompt.
        createProposal = True
        Me.Close()
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' createProposal is still False here, so the close asks for confirmation.
        Me.Close()
    End Sub

End Class
