''' <summary>
''' Shows the attachments for the current SerialNum in a list view, lets the user add, open and
''' delete them, and edits an additional note. Load fills the list from dbAttachItems, and each add
''' or delete calls loadList again so the list matches the database. The note is held with "||" in
''' place of line breaks: Load turns them into line breaks and Cancel turns them back before
''' closing. OK_toMaintain must be set before the form loads, because Load uses it to decide whether
''' the Delete menu item shows.
''' </summary>
Public Class frmAttach
    Public OK_toMaintain As Boolean

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves focus to the next control as Tab would, except in the note box, where it
        ' still starts a new line; SuppressKeyPress stops the key reaching the control.
        If e.KeyCode = Keys.Enter And ActiveControl.Name <> "txtAdditionalNote" Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmAttach_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mnuDelete.Visible = OK_toMaintain
        txtAdditionalNote.Text = Replace(additionalNotes, "||", vbNewLine)

        loadList()
    End Sub

    Private Sub loadList()
        Dim rExp As String(,) = dbAttachItems(SerialNum)
        If Not rExp Is Nothing Then
            ' The list is cleared only when the query returns an array, so a Nothing result leaves
            ' the old rows on screen.
            LV1.Items.Clear()

            ' Each row of the 2-D array becomes one item: column 0 is the item text and columns 1
            ' and 2 are subitems. Item index x matches row x because the list was just cleared.
            For x As Integer = 0 To UBound(rExp, 1)
                LV1.Items.Add(rExp(x, 0))
                LV1.Items(x).SubItems.Add(rExp(x, 1))
                LV1.Items(x).SubItems.Add(rExp(x, 2))
            Next
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim fullFileName As String = ""
        Dim openFileDialog1 As New OpenFileDialog()

        ' InitialDirectory is set only while lastFolder is empty.
        If lastFolder = "" Then
            lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            openFileDialog1.InitialDirectory = lastFolder
        End If

        openFileDialog1.Title = "Add Attachment"
        openFileDialog1.ShowDialog()
        fullFileName = openFileDialog1.FileName
        ' An empty FileName means the dialog was closed without a choice, so nothing is inserted
        ' or reloaded.
        If fullFileName = "" Then Return

        dbAttachInsert(SerialNum, fullFileName)
        openFileDialog1.RestoreDirectory = False

        loadList()
    End Sub

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Show ContextMenuStrip.
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        viewItem()
    End Sub

    Private Sub mnuView_Click(sender As Object, e As EventArgs) Handles mnuView.Click
        viewItem()
    End Sub

    Private Sub viewItem()
        If LV1.SelectedItems.Count > 0 Then
            ' The item text and its first subitem (query columns 0 and 1) identify the attachment,
            ' and delete passes the same pair.
            dbAttachRead(LV1.SelectedItems(0).Text, LV1.SelectedItems(0).SubItems(1).Text, True)
        End If
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If LV1.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to delete this Attachment?", MsgBoxStyle.YesNo, "Delete!") = vbYes Then
                dbAttachDelete(LV1.SelectedItems(0).Text, LV1.SelectedItems(0).SubItems(1).Text)
                loadList()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Line breaks become "||" again, undoing the conversion done in Load; the note is written
        ' back only on this path.
        additionalNotes = Replace(txtAdditionalNote.Text, vbNewLine, "||")
        Me.Close()
    End Sub
End Class
