''' <summary>
''' Shows bucket limits and values for each date and location, colours each row by how much room is
''' left, and keeps a default maximum for each location code. Load fills the default boxes and the
''' active flag, and Shown sets the date to the next day and selects the first location before
''' loadDetails fills the list. Double-clicking a row opens the change panel through fillForm. The
''' add button opens the add panel, which ValidateNewBucket gates before saving. The active flag is
''' written back when the form closes.
''' </summary>
Public Class frmBucketSales
    ''' <summary>
    ''' Rows from the bucket queries, indexed as detail(row, column), with column positions given by
    ''' the col enum.
    ''' </summary>
    Private detail(,) As String
    ''' <summary>
    ''' Column order within each detail row; loadDetails computes availability itself rather than
    ''' reading the avail column.
    ''' </summary>
    Enum col
        dt
        loc
        max
        val
        avail
    End Enum

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Adds common functionality, like tabbing, when you press [Enter]
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ' Suppressing the key press stops the focused control from also handling Enter.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmBuckets_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txt01.Text = dbBucketDefault("01$")
        txt03.Text = dbBucketDefault("03$")
        txt04.Text = dbBucketDefault("04$")
        txt06.Text = dbBucketDefault("06$")
        txt07.Text = dbBucketDefault("07$")
        ckActive.Checked = dbReadControlField("BucketVAL_on") = "Y"
    End Sub

    Private Sub frmBuckets_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' dt1 reloads only on CloseUp, so setting Value triggers nothing. Setting SelectedIndex
        ' may already reload, and the explicit call covers an index that was already 0.
        dt1.Value = calculateDaysAfter(1, Now.ToShortDateString, "")
        cmbLoc.SelectedIndex = 0
        loadDetails()
    End Sub

    Private Sub frmSystem_Users_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        dbUpdateControlField("BucketVAL_on", IIf(ckActive.Checked, "Y", "N"))
    End Sub

    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.CloseUp
        loadDetails()
    End Sub

    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        loadDetails()
    End Sub

    Private Sub loadDetails()
        ' A blank or "All" location uses the query without a location filter.
        If cmbLoc.Text = "" Or cmbLoc.Text = "All" Then
            detail = dbBucketValueSales(dt1.Value)
        Else
            detail = dbBucketValues(dt1.Value, cmbLoc.Text)
        End If

        lv1.Items.Clear()
        ' UBound on a two-dimensional array gives the last row index of the first dimension.
        For i = 0 To UBound(detail)
            ' For example, max 200 and val 170 give avail 30, against thresholds of 20 and 50.
            ' Thirty is not below 20 but is below 50, so the row turns PaleGoldenrod.
            Dim avail As Double = CDbl(detail(i, col.max)) - CDbl(detail(i, col.val))
            Dim ten As Double = CDbl(detail(i, col.max)) * 0.1
            Dim twentyFive As Double = CDbl(detail(i, col.max)) * 0.25
            ' Indexing Items by i works only because the list was cleared, so each new item's
            ' index equals i.
            lv1.Items.Add(detail(i, col.dt))
            lv1.Items(i).SubItems.Add(detail(i, col.loc))
            lv1.Items(i).SubItems.Add(detail(i, col.max))
            lv1.Items(i).SubItems.Add(detail(i, col.val))
            lv1.Items(i).SubItems.Add(CStr(avail))
            ' This makes the row's back colour cover every column.
            lv1.Items(i).UseItemStyleForSubItems = True
            If avail <= 0 Then
                lv1.Items(i).BackColor = Color.OrangeRed
            ElseIf avail < ten Then
                lv1.Items(i).BackColor = Color.Pink
            ElseIf avail < twentyFive Then
                lv1.Items(i).BackColor = Color.PaleGoldenrod
            Else
                lv1.Items(i).BackColor = Color.White
            End If
        Next
    End Sub

    Private Sub btnSaveVal_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveVal.Click
        dbSetBucketDefault("01$", txt01.Text)
        dbSetBucketDefault("03$", txt03.Text)
        dbSetBucketDefault("04$", txt04.Text)
        dbSetBucketDefault("06$", txt06.Text)
        dbSetBucketDefault("07$", txt07.Text)
        MsgBox("Defaults Saved")
    End Sub

    Private Sub lblSalesBucket_Click(sender As System.Object, e As System.EventArgs) Handles lblBucketReport.DoubleClick
        ' The CSV path is taken from the clicked label's own text.
        Dim path As String = sender.text
        Dim colTitle As String = "$ETA,_01,_03,_04,_06,_07"
        Dim dtAry(,) As String = dbBucketReportSales(dt1.Value)

        writeCSV(path, colTitle, dtAry, True)
    End Sub

    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.DoubleClick
        If lv1.SelectedItems.Count > 0 Then
            pnlLV1Add.Visible = False
            pnlLV1Change.Visible = True
            fillForm(lv1.SelectedItems(0))
        End If

    End Sub

    Public Sub fillForm(item As ListViewItem)
        ' The labels keep the row's original values while the text boxes hold the edits.
        ' btnSaveDetail relies on the difference between the two.
        lblEta.Text = item.SubItems(0).Text
        lblLoc.Text = item.SubItems(1).Text
        lblMax.Text = item.SubItems(2).Text
        lblVal.Text = item.SubItems(3).Text
        txtMax.Text = item.SubItems(2).Text
        txtVal.Text = item.SubItems(3).Text

    End Sub
    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.DoubleClick
        ' Setting max equal to the value leaves zero availability, so after saving the row shows
        ' OrangeRed.
        txtMax.Text = txtVal.Text
    End Sub
    Private Sub btnSaveDetail_Click(sender As Object, e As EventArgs) Handles btnSaveDetail.Click
        ' Only the change is sent; lblVal 170 and txtVal 150 pass -20. Assigning to Integer rounds
        ' any fractional difference.
        Dim newVal As Integer = dbl(txtVal.Text) - dbl(lblVal.Text)
        updateBucket(lblEta.Text, lblLoc.Text, newVal)
        dbSetBucketDefault(lblEta.Text, lblLoc.Text, txtMax.Text)
        pnlLV1Change.Visible = False
        ' Reloading redraws the colours from the stored values.
        loadDetails()
    End Sub

    Private Sub btnCancelDetail_Click(sender As Object, e As EventArgs) Handles btnCancelDetail.Click
        pnlLV1Change.Visible = False
    End Sub

    Private Sub btnLV1Add_Click(sender As Object, e As EventArgs) Handles btnLV1Add.Click
        pnlLV1Change.Visible = False
        pnlLV1Add.Visible = True
        dtVL1Add.Value = dt1.Value
        ' Clearing the index first means that if cmbLoc.Text matches no entry, such as "All", the
        ' index stays -1 and saving stays disabled until a location is picked.
        cmbLV1Add.SelectedIndex = -1
        cmbLV1Add.Text = cmbLoc.Text
        If cmbLV1Add.SelectedIndex = -1 Then btnSaveAdd.Enabled = False
    End Sub

    Private Sub dtVL1Add_CloseUp(sender As Object, e As EventArgs) Handles dtVL1Add.CloseUp
        Call ValidateNewBucket()
    End Sub

    Private Sub cmbLV1Add_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLV1Add.SelectedIndexChanged
        ' Prefills the maximum from that code's default box; any other text leaves txtLV1Add
        ' unchanged.
        Select Case cmbLV1Add.Text
            Case "01$"
                txtLV1Add.Text = txt01.Text
            Case "03$"
                txtLV1Add.Text = txt03.Text
            Case "04$"
                txtLV1Add.Text = txt04.Text
            Case "06$"
                txtLV1Add.Text = txt06.Text
            Case "07$"
                txtLV1Add.Text = txt07.Text
        End Select
        Call ValidateNewBucket()

    End Sub
    Private Sub ValidateNewBucket()
        If cmbLV1Add.SelectedIndex = -1 Then
            btnSaveAdd.Enabled = False
        ElseIf dbBucketValue(dtVL1Add.Value, cmbLV1Add.Text) <> "" Then
            MsgBox("Bucket already exists")
            btnSaveAdd.Enabled = False
        Else
            btnSaveAdd.Enabled = True
        End If
    End Sub
    Private Sub btnSaveAdd_Click(sender As Object, e As EventArgs) Handles btnSaveAdd.Click
        ' Creates the bucket with a zero increment, then stores its maximum, before the list is
        ' reloaded.
        incrementBucket(dtVL1Add.Value, orderBucket(cmbLV1Add.Text), 0)
        dbSetBucketDefault(dtVL1Add.Value, cmbLV1Add.Text, txtLV1Add.Text)
        pnlLV1Add.Visible = False
        loadDetails()
    End Sub

    Private Sub btnCancelAdd_Click(sender As Object, e As EventArgs) Handles btnCancelAdd.Click
        pnlLV1Add.Visible = False
    End Sub


End Class
