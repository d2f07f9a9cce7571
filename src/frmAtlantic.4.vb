Partial Public Class frmAtlantic
    Inherits System.Windows.Forms.Form

    Public OK_toMaintain As Boolean
    Private Project() As String
    Friend WithEvents mnuSubmit As ToolStripMenuItem
    Friend WithEvents btnQuote As Button
    Friend WithEvents btnProject As Button

    Private Sub ShowProjectDetail()
        frmProjectDetail.ShowDialog()

        ' Read both results before Dispose; after it, frmProjectDetail would give a fresh default
        ' form with reset values.
        Dim Price As Single = frmProjectDetail.price
        Dim Saved As Boolean = frmProjectDetail.saved

        frmProjectDetail.Dispose()
        If Saved Then
            Project = dbProject(SerialNum)
            dbConfigQuoted(SerialNum, Price)

            MyOrder(2) = 10
            MyOrder(21) = Price
            ' A saved quote locks maintenance and submitting, then enables quoting.
            OK_toMaintain = False
            Me.mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            Me.btnQuote.Enabled = True
            Me.btnProject.Visible = True
        End If
    End Sub

    Private Sub btnDefault_Click(sender As Object, e As EventArgs)
        ' Only programmers can unlock maintenance here.
        If ProgrammerMe() Then
            OK_toMaintain = True

            setForm_OK_toMaintain()
        End If
    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs)
        ' Focus moves on to the next tab stop, without wrapping.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    Private Sub btnTransaction_Click(sender As Object, e As EventArgs)
        frmAssemblyStatus.Serial = SerialNum
        frmAssemblyStatus.ShowDialog()
        frmAssemblyStatus.Dispose()
    End Sub

End Class
