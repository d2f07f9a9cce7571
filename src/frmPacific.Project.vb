' Handles project actions on this form: saving a quote PDF as an attachment, and opening the
' project-detail and assembly-status dialogs modally. Project detail's price and saved flag drive
' the update. A save reloads Project, stores the price and switches the form out of maintenance
' mode.
Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnQuote As System.Windows.Forms.Button

    Private Sub saveQuotePdf(ByVal show As Boolean)
        Dim tmpFile As String

        tmpFile = createPdf(pdfs.Quote, show)

        '---copy to attach
        _kill(tmpPath & QEC_Quote)
        ' The PDF is copied to a fixed name in tmpPath, so the attachment record points at that
        ' path.
        My.Computer.FileSystem.CopyFile(tmpFile, tmpPath & QEC_Quote)
        dbAttachInsert(SerialNum, tmpPath & QEC_Quote)
        ' The caption is recounted after the insert, so it includes the new attachment.
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub btnProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProject.Click

        ShowProjectDetail()

    End Sub

    Private Sub ShowProjectDetail()
        Dim prc As Single
        Dim itIsSaved As Boolean

        frmProjectDetail.ShowDialog()
        ' Price and saved flag are read before Dispose releases the dialog.
        prc = frmProjectDetail.price
        itIsSaved = frmProjectDetail.saved
        frmProjectDetail.Dispose()
        If itIsSaved Then
            Project = dbProject(CStr(SerialNum))
            dbConfigQuoted(SerialNum, prc)

            MyOrder(2) = CStr(10)
            MyOrder(21) = CStr(prc)

            OK_toMaintain = False
            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            btnQuote.Enabled = True
            btnProject.Visible = True
        End If
    End Sub

    Private Sub txtHelp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHelp.GotFocus
        ' Focus moves straight on, so tabbing skips txtHelp.
        SelectNextControl(ActiveControl, True, True, True, False)
    End Sub

    Private Sub btnTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransaction.Click
        With frmAssemblyStatus
            .Serial = CStr(SerialNum)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

End Class
