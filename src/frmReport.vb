''' <summary>
''' Shows a caller-supplied table of strings in a ListView, with a one-time CSV export and a
''' right-click cell copy. The caller must set rptName, rptHeaders and rptData before showing the
''' form, because loadData reads them in the Shown handler. The mouse-down handler stores a hit test
''' in hit so the copy menu knows which cell was clicked.
''' </summary>
Public Class frmReport
    Public rptName As String
    ''' <summary>
    ''' Comma-separated column specs, each written as Text_Width; for example "Part_150,UOM_50"
    ''' gives a Part column 150 pixels wide and a UOM column 50 pixels wide.
    ''' </summary>
    Public rptHeaders As String
    Public rptData(,) As String
    Dim headers() As String
    Dim header() As String
    Dim hit As System.Windows.Forms.ListViewHitTestInfo

    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
    End Sub
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        lblName.Text = rptName
        loadData()
    End Sub

    Private Sub loadData()
        LV1.Clear()
        LV1.Items.Clear()
        headers = Split(rptHeaders, ",")
        For i = 0 To UBound(headers)
            header = Split(headers(i), "_")
            Dim col As ColumnHeader = New ColumnHeader
            col.Text = header(0)
            ' Each spec needs an underscore followed by a whole number, or this line throws.
            col.Width = CInt(header(1))
            LV1.Columns.Add(col)
        Next

        ' Rows are the first dimension of rptData. Column 0 becomes the item text and the
        ' remaining columns become subitems.
        For r = 0 To UBound(rptData)
            Dim itm As ListViewItem
            itm = New ListViewItem(rptData(r, 0))
            For c = 1 To UBound(rptData, 2)
                Dim zz As String = rptData(r, c)
                ' Any "01/01/00" text is removed, so that date shows as an empty cell.
                zz = zz.Replace("01/01/00", "")
                itm.SubItems.Add(zz)
            Next
            LV1.Items.Add(itm)
        Next
        lblCount.Text = $"Record Count: {UBound(rptData) + 1}"
    End Sub

    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count > 0 Then
            Dim file As String = $"{lblName.Text} Export"
            Dim rptCols As String = ""
            For c = 0 To LV1.Columns.Count - 1
                rptCols &= $"{LV1.Columns(c).Text}"
                If c < LV1.Columns.Count - 1 Then rptCols &= ","
            Next

            Dim data(LV1.Items.Count - 1, LV1.Columns.Count) As String
            For r = 0 To LV1.Items.Count - 1
                For c = 0 To LV1.Columns.Count - 1
                    Try
                        ' A row with fewer subitems than there are columns throws here, and its
                        ' missing cells are exported as empty strings.
                        data(r, c) = LV1.Items(r).SubItems(c).Text
                    Catch ex As Exception
                        data(r, c) = ""
                    End Try
                Next
            Next

            writeCSV(file, rptCols, data, True)
            ' The export can be run only once while the form is open.
            lblCSV.Enabled = False
        End If
    End Sub

    Private Sub LVT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        ' SubItem is Nothing when the right click did not land on a cell.
        If Not hit.SubItem Is Nothing Then
            ' The cell text is copied with a trailing space added.
            Clipboard.SetText($"{hit.SubItem.Text} ")
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub
End Class
