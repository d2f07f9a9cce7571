''' <summary>
''' Lists bucket capacities for one date, by location or across all, and colours each row by how
''' much capacity is left. The user can edit a selected bucket or add a new one. Load fills the four
''' default text boxes and the active flag. Shown sets the date and the first location, then loads
''' the list. Every save path calls loadDetails again so the list follows the database. The active
''' flag is written back when the form closes.
''' </summary>
Public Class frmBucketTempGP
    ' Form Buckets Daily
    Public Enum col
        dt = 0
        loc = 1
        max = 2
        val = 3
        avail = 4
    End Enum
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Enter moves focus to the next control like Tab, and SuppressKeyPress stops the key from
        ' also reaching the focused control.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmBuckets_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Retrieve Default Buckets
        txt11T.Text = dbBucketDefault("11T")
        txt11H.Text = dbBucketDefault("11H")
        txt16T.Text = dbBucketDefault("16T")
        txt16H.Text = dbBucketDefault("16H")
        ' The box is ticked only when the stored field is exactly "Y".
        ckActive.Checked = dbReadControlField("BucketGP_on") = "Y"
    End Sub

    Private Sub frmBuckets_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Set Defaults
        dt1.Value = calculateDaysAfter(1, Now.ToShortDateString, "")
        ' Setting SelectedIndex to 0 can itself raise cmbLoc_SelectedIndexChanged, so the list may
        ' load twice here.
        cmbLoc.SelectedIndex = 0
        loadDetails()

    End Sub

    Private Sub frmSystem_Users_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Written on every close, whether or not the box changed.
        dbUpdateControlField("BucketGP_on", IIf(ckActive.Checked, "Y", "N"))
    End Sub
    ''' <summary>
    ''' Bound to CloseUp, so a date typed without opening the calendar does not reload the list.
    ''' </summary>
    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.CloseUp
        loadDetails()

    End Sub

    ''' <summary>
    ''' One row per bucket, columns indexed by col; replaced as a whole by each loadDetails.
    ''' </summary>
    Private detail As String(,)

    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        loadDetails()
    End Sub

    Private Sub loadDetails()
        ' Load tab buckets
        ' Get Details
        If cmbLoc.Text = "" Or cmbLoc.Text = "All" Then
            ' An empty or "All" location uses the combined query; any other text filters by that
            ' location.
            detail = dbBucketValueTempGP(dt1.Value)
        Else
            detail = dbBucketValues(dt1.Value, cmbLoc.Text)
        End If


        Dim i As Integer
        Dim available As Double
        Dim tenP As Double
        Dim twentyfiveP As Double

        ' Initiate Listview Items
        lv1.Items.Clear()
        ' Make these items
        Dim ub As Integer = UBound(detail)
        ' UBound gives the last row index, so the loop covers every row and does nothing for an
        ' array with no rows.
        For i = 0 To ub
            ' create item
            available = CDbl(detail(i, col.max)) - CDbl(detail(i, col.val))
            tenP = CDbl(detail(i, col.max)) * 0.1
            twentyfiveP = CDbl(detail(i, col.max)) * 0.25

            lv1.Items.Add(detail(i, col.dt))
            ' Items(i) matches row i only because the list was cleared and one item is added per
            ' row.
            lv1.Items(i).SubItems.Add(detail(i, col.loc))
            lv1.Items(i).SubItems.Add(detail(i, col.max))
            lv1.Items(i).SubItems.Add(detail(i, col.val))
            lv1.Items(i).SubItems.Add(available)
            ' Lets the item's BackColor paint the whole row, including subitems.
            lv1.Items(i).UseItemStyleForSubItems = True
            ' format items
            If available <= 0.0 Then
                lv1.Items(i).BackColor = Color.OrangeRed
            ElseIf available < tenP Then
                lv1.Items(i).BackColor = Color.Pink
            ElseIf available < twentyfiveP Then
                lv1.Items(i).BackColor = Color.PaleGoldenrod
            Else
                lv1.Items(i).BackColor = Color.White
            End If
        Next
    End Sub

    Private Sub btnSaveTemp_Click(sender As Object, e As EventArgs) Handles btnSaveTemp.Click
        'Save Default Buckets
        dbSetBucketDefault("11T", txt11T.Text)
        dbSetBucketDefault("11H", txt11H.Text)
        dbSetBucketDefault("16T", txt16T.Text)
        dbSetBucketDefault("16H", txt16H.Text)

        MsgBox("Defaults Saved")
    End Sub

    Private Sub lblSalesBucket_Click(sender As Object, e As EventArgs) Handles lblBucketReport.DoubleClick
        ' The label's own text is used as the CSV path for the report of dt1's date.
        Dim path As String = sender.text
        Dim header = "$GPD,11T,11H,16T,16H"
        Dim tmparray(,) As String = dbBucketReportGProd(dt1.Value)
        writeCSV(path, header, tmparray, True)
    End Sub

    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.DoubleClick
        ' handle click subitems and load form
        If lv1.SelectedItems.Count > 0 Then
            ' Set Panels Visible
            pnlLV1Add.Visible = False
            pnlLV1Change.Visible = True
            ' Fill Form
            fillForm(lv1.SelectedItems(0))
        End If


    End Sub

    Public Sub fillForm(ByVal item As ListViewItem)
        ' Subitem 0 is the item text (the date), so these indices match the columns added in
        ' loadDetails.
        lblEta.Text = item.SubItems(0).Text
        lblLoc.Text = item.SubItems(1).Text
        lblMax.Text = item.SubItems(2).Text
        lblVal.Text = item.SubItems(3).Text
        txtMax.Text = item.SubItems(2).Text
        txtVal.Text = item.SubItems(3).Text
    End Sub

    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.DoubleClick
        ' Makes max equal to the current value, so the bucket shows zero available once saved.
        txtMax.Text = txtVal.Text
    End Sub
    Private Sub btnSaveDetail_Click(sender As Object, e As EventArgs) Handles btnSaveDetail.Click

        'Save detail changes
        Dim incr As Integer = CInt(dbl(txtVal.Text) - dbl(lblVal.Text))
        updateBucket(lblEta.Text, lblLoc.Text, incr)
        ' Write Max as defult value row
        dbSetBucketDefault(lblEta.Text, lblLoc.Text, txtMax.Text)
        ' Set Panel Invisible
        pnlLV1Change.Visible = False
        ' Reload data
        loadDetails()
    End Sub

    Private Sub btnCancelDetail_Click(sender As Object, e As EventArgs) Handles btnCancelDetail.Click
        ' Cancel Change, Set Panel Invis
        pnlLV1Change.Visible = False
    End Sub

    Private Sub btnLV1Add_Click(sender As Object, e As EventArgs) Handles btnLV1Add.Click
        ' Set Panels Visible
        pnlLV1Change.Visible = False
        pnlLV1Add.Visible = True

        ' The add panel starts from the list's date and location. Clearing the selection keeps
        ' Save off until validation sees a chosen location.
        dtVL1Add.Value = dt1.Value
        btnSaveAdd.Enabled = False
        cmbLV1Add.SelectedIndex = -1
        cmbLV1Add.Text = cmbLoc.Text
    End Sub

    Private Sub dtVL1Add_CloseUp(sender As Object, e As EventArgs) Handles dtVL1Add.CloseUp
        ValidateNewBucket()
    End Sub

    Private Sub cmbLV1Add_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLV1Add.SelectedIndexChanged

        ' Set txtLV1Add Text
        Select Case cmbLV1Add.Text
            ' Prefills the max with that code's default; any other text leaves txtLV1Add
            ' unchanged.
            Case "11T"
                txtLV1Add.Text = txt11T.Text
            Case "11H"
                txtLV1Add.Text = txt11H.Text
            Case "16T"
                txtLV1Add.Text = txt16T.Text
            Case "16H"
                txtLV1Add.Text = txt16H.Text
        End Select

        ValidateNewBucket()

    End Sub

    Private Sub ValidateNewBucket()
        ' Bucket Already Exists?
        ' Procedure when Date or Location changes

        ' Save stays off until a location is selected.
        If cmbLV1Add.SelectedIndex < 0 Then
            btnSaveAdd.Enabled = False
            Return
        End If

        ' Get String Value from table
        Dim tmp As String = dbBucketValue(dtVL1Add.Value, cmbLV1Add.Text)

        ' Validate New Entry
        If tmp <> "" Then
            MsgBox("Bucket already exists")
            btnSaveAdd.Enabled = False
        Else
            btnSaveAdd.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Maps a location code to buckets. An unmatched code returns tmp's default value.
    ''' </summary>
    Private Function glassBucket(val As String) As buckets
        ' returns Type buckets
        Dim tmp As buckets
        If val = "11T" Then
            tmp = buckets._11T
        ElseIf val = "11H" Then
            tmp = buckets._11H
        ElseIf val = "16T" Then
            tmp = buckets._16T
        ElseIf val = "16H" Then
            tmp = buckets._16H
        End If
        Return tmp
    End Function
    Private Sub btnSaveAdd_Click(sender As Object, e As EventArgs) Handles btnSaveAdd.Click
        ' insert New
        incrementBucket(dtVL1Add.Value, glassBucket(cmbLV1Add.Text), 0)
        ' write Max as defult value row
        dbSetBucketDefault(dtVL1Add.Value, cmbLV1Add.Text, txtLV1Add.Text)
        ' Set Panel Invisible
        pnlLV1Add.Visible = False
        ' Reload Data
        loadDetails()
    End Sub

    Private Sub btnCancelAdd_Click(sender As Object, e As EventArgs) Handles btnCancelAdd.Click
        ' Cancel Add, Set Panel Invis
        pnlLV1Add.Visible = False
    End Sub
End Class
