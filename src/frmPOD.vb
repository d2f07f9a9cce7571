''' <summary>
''' Displays one delivery record for the serial the caller sets before loading: its timestamp and
''' name from the config row, the stored signature image, and its manifest's notes, which are
''' fetched with the manifest ID read first.
''' </summary>
Public Class frmPOD
    Public serial As String = ""
    Dim manifestID As String = ""
    Dim this() As String
    Private Sub frmPOD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text += String.Format(" for {0}", serial)
        this = mDataSQL.dbConfig(serial)

        lblTstamp.Text = this(98) 'timestamp
        lblName.Text = this(99) 'name of person
        ' loadNotes queries by this ID, so it must be set before loadNotes runs.
        manifestID = this(100) 'manifest Name
        lblManId.Text += manifestID

        pbSig.Image = mDataSQL.dbReadPOD_Img(serial)
        loadNotes()
    End Sub

    Private Sub btnSaveSignature_Click(sender As Object, e As EventArgs) Handles btnSaveSignature.Click
        Me.Close()
    End Sub

    Private Sub loadNotes(Optional auto As Boolean = False)
        Dim dat() As String = mDataSQL.dbPOD_manifestNotes(manifestID)
        If mGlobal.dbl(dat(0)) Then
            If dat(1) IsNot Nothing Then
                ' Stored notes mark line breaks with ";;", which the text box shows as new lines.
                If dat(1).Trim <> "" Then
                    'read from the database
                    txtComment.Text = dat(1).Replace(";;", vbCrLf)
                End If
            End If
        End If
    End Sub
End Class
