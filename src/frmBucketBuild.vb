''' <summary>
''' Loads bucket rows (date, location, max, value) for the chosen date and location, and shows each
''' in the list view with an available amount of max minus value, colored by how much is left.
''' Defaults for the 01B, 06B and 07B buckets are edited in text boxes and can be pushed to existing
''' buckets. One panel changes a selected bucket's value and max, and another adds a bucket after
''' checking that none exists. Each control's Tag keeps the last saved value, so changes can be
''' detected and logged as old to new.
''' </summary>
Public Class frmBucketBuild
    ''' <summary>
    ''' Rows from the last load; column 0 is date, 1 location, 2 max, 3 value.
    ''' </summary>
    Private detail(,) As String
    ''' <summary>
    ''' Matches the list view subitem order; avail is computed in loadDetails, not read from the
    ''' database.
    ''' </summary>
    Public Enum col
        dt = 0
        loc = 1
        max = 2
        val = 3
        avail = 4
    End Enum


    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, True)
            ' Stops the key from also reaching the focused control.
            e.SuppressKeyPress = True
        End If
    End Sub


    Private Sub frmBuckets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt01.Text = dbBucketDefault("01B")
        txt06.Text = dbBucketDefault("06B")
        txt07.Text = dbBucketDefault("07B")
        ckActive.Checked = dbReadControlField("BucketBLD_on") = "Y"

        ' Saved values used by btnSaveVal_Click to act only on edited boxes, and as the "from"
        ' value in log text.
        txt01.Tag = dbBucketDefault("01B")
        txt06.Tag = dbBucketDefault("06B")
        txt07.Tag = dbBucketDefault("07B")
        ckActive.Tag = ckActive.Checked


    End Sub

    Private Sub frmBuckets_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The date is set before the location because setting SelectedIndex raises the combo's
        ' change handler, which loads using dt1.Value.
        dt1.Value = calculateDaysAfter(1, Now.ToShortDateString, "")
        cmbLoc.SelectedIndex = 0
        loadDetails()
    End Sub


    Private Sub frmSystem_Users_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' The flag is written on every close; a log entry is added only when it differs from the
        ' value at load.
        dbUpdateControlField("BucketBLD_on", IIf(ckActive.Checked, "Y", "N"))
        If ckActive.Tag <> ckActive.Checked Then
            logScan("270", "bucket activation changed", String.Format("Changed from {0} to {1}", ckActive.Tag, ckActive.Checked))
        End If


    End Sub


    ''' <summary>
    ''' Bound to CloseUp, so data reloads when the calendar drop-down closes, not on each value
    ''' change.
    ''' </summary>
    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.CloseUp
        loadDetails()
    End Sub


    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        loadDetails()
    End Sub

    Private Sub loadDetails()

        ' A blank or "All" location uses the all-locations query; any other text filters to that
        ' location.
        If cmbLoc.Text = "" Or cmbLoc.Text = "All" Then 'build bucket values for all locations
            detail = dbBucketValueBuilds(dt1.Value)
        Else
            detail = dbBucketValues(dt1.Value, cmbLoc.Text)
        End If

        'Display Info on Listview
        lv1.Items.Clear()
        ' The list is cleared first, so item i always matches row i.
        For i = 0 To UBound(detail)
            Dim dollarAvail As Double = CDbl(detail(i, 2)) - CDbl(detail(i, 3))
            Dim check10percent As Double = CDbl(detail(i, 2)) * 0.1
            Dim check25percent As Double = CDbl(detail(i, 2)) * 0.25

            lv1.Items.Add(detail(i, 0))
            lv1.Items(i).SubItems.Add(detail(i, 1))
            lv1.Items(i).SubItems.Add(detail(i, 2))
            lv1.Items(i).SubItems.Add(detail(i, 3))
            lv1.Items(i).SubItems.Add(dollarAvail)
            lv1.Items(i).UseItemStyleForSubItems = True
            ' Example with max 1000: value 1000 gives 0 (orange red), 950 gives 50 under 100
            ' (pink), 800 gives 200 under 250 (pale goldenrod), 700 gives 300 (white).
            If dollarAvail <= 0 Then
                lv1.Items(i).BackColor = Color.OrangeRed
            ElseIf dollarAvail < check10percent Then
                lv1.Items(i).BackColor = Color.Pink
            ElseIf dollarAvail < check25percent Then
                lv1.Items(i).BackColor = Color.PaleGoldenrod
            Else
                lv1.Items(i).BackColor = Color.White
            End If
        Next

    End Sub

    'file information change
    Private Sub btnSaveVal_Click(sender As Object, e As EventArgs) Handles btnSaveVal.Click
        ' Each changed box is saved and prompted for separately.
        If txt01.Tag <> txt01.Text Then UpdateCurrentBuckets("01B", txt01)
        If txt06.Tag <> txt06.Text Then UpdateCurrentBuckets("06B", txt06)
        If txt07.Tag <> txt07.Text Then UpdateCurrentBuckets("07B", txt07)
        MsgBox("Defaults Saved")
        loadDetails()
    End Sub

    ''' <summary>
    ''' Saves the new default and logs it, then offers to apply it to existing buckets from the
    ''' selected date forward.
    ''' </summary>
    Private Sub UpdateCurrentBuckets(bucket As String, ByRef txt As TextBox)
        dbSetBucketDefault(bucket, txt.Text)
        logScan("270", String.Format("Default for {0} bucket", bucket), String.Format("Changed from {0} to {1}", txt.Tag, txt.Text))
        If MsgBox(String.Format("Change Max for existing {0} buckets from {1} to {2}", bucket, txt.Tag, txt.Text), MsgBoxStyle.YesNo, "Change existing buckets ?") = MsgBoxResult.Yes Then
            updateBuckets(dt1.Value, bucket, txt.Text)
            logScan("270", String.Format("Existing buckets {0}", bucket), String.Format("Changed from {0} to {1}, {2} forward", txt.Tag, txt.Text, dt1.Text))
        End If
        ' Tag is updated even when existing buckets are left unchanged, so later saves compare
        ' against the new default.
        txt.Tag = txt.Text
    End Sub

    Private Sub lblBucketReport_Click(sender As Object, e As EventArgs) Handles lblBucketReport.DoubleClick
        Dim myTitle As String = sender.text
        ' Comma-separated headers, each a name followed by an underscore and a number, passed to
        ' ShowReport.
        Dim myHeaders As String = "$ETA_120,01_80,06_80,07_80"
        Dim myData As String(,) = dbBucketReportBuild(dt1.Value)
        ShowReport(myTitle, myHeaders, myData)
    End Sub


    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.DoubleClick
        If lv1.SelectedItems.Count > 0 Then
            pnlLV1Add.Visible = False  'close panel if open
            pnlLV1Change.Visible = True
            fillForm(lv1.SelectedItems(0))
        End If
    End Sub


    Public Sub fillForm(item As ListViewItem)
        'From List View to Form
        With item
            ' Labels keep the original values; text boxes hold editable copies, compared on save.
            lblEta.Text = .SubItems(col.dt).Text
            lblLoc.Text = .SubItems(col.loc).Text
            lblMax.Text = .SubItems(col.max).Text
            lblVal.Text = .SubItems(col.val).Text
            txtMax.Text = .SubItems(col.max).Text
            txtVal.Text = .SubItems(col.val).Text
        End With
    End Sub

    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.DoubleClick
        ' Sets max equal to the current value, which makes available zero.
        txtMax.Text = txtVal.Text
    End Sub

    Private Sub btnSaveDetail_Click(sender As Object, e As EventArgs) Handles btnSaveDetail.Click
        'update database with bucket and default changes
        Dim incQty As Integer = dbl(txtVal.Text) - dbl(lblVal.Text)
        updateBucket(lblEta.Text, lblLoc.Text, incQty)
        dbSetBucketDefault(lblEta.Text, lblLoc.Text, txtMax.Text)
        pnlLV1Change.Visible = False
        loadDetails()
    End Sub

    Private Sub btnCancelDetail_Click(sender As Object, e As EventArgs) Handles btnCancelDetail.Click
        pnlLV1Change.Visible = False
    End Sub

    Private Sub btnLV1Add_Click(sender As Object, e As EventArgs) Handles btnLV1Add.Click
        pnlLV1Change.Visible = False
        pnlLV1Add.Visible = True
        dtVL1Add.Value = dt1.Value
        ' Assigning the text selects a matching item, which fires the change handler; a location
        ' with no match such as "All" leaves -1 and save disabled.
        cmbLV1Add.SelectedIndex = -1 ' reset
        cmbLV1Add.Text = cmbLoc.Text
        If cmbLV1Add.SelectedIndex = -1 Then btnSaveAdd.Enabled = False
    End Sub

    Private Sub dtVL1Add_CloseUp(sender As Object, e As EventArgs) Handles dtVL1Add.CloseUp
        ValidateNewBucket()
    End Sub

    Private Sub cmbLV1Add_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLV1Add.SelectedIndexChanged
        ' Prefills the max from the current default for that bucket.
        Select Case cmbLV1Add.Text
            Case "01B"
                txtLV1Add.Text = txt01.Text
            Case "06B"
                txtLV1Add.Text = txt06.Text
            Case "07B"
                txtLV1Add.Text = txt07.Text
        End Select
        ValidateNewBucket()
    End Sub

    Private Sub ValidateNewBucket()

        ' An empty string means no bucket exists for that date and location.
        Dim check = dbBucketValue(dtVL1Add.Value, cmbLV1Add.Text) 'value of existing bucket
        Const notOK As String = ""
        If cmbLV1Add.SelectedIndex = -1 Then
            btnSaveAdd.Enabled = False
        ElseIf check <> notOK Then
            MsgBox("Bucket already exists")
            btnSaveAdd.Enabled = False
        Else
            btnSaveAdd.Enabled = True
        End If
    End Sub


    Private Sub btnSaveAdd_Click(sender As Object, e As EventArgs) Handles btnSaveAdd.Click
        ' The new bucket is created by an increment of zero, then its max is set.
        incrementBucket(dtVL1Add.Value, orderBucket(cmbLV1Add.Text), 0)
        dbSetBucketDefault(dtVL1Add.Value, cmbLV1Add.Text, txtLV1Add.Text)
        pnlLV1Add.Visible = False
        loadDetails()
    End Sub

    Private Sub btnCancelAdd_Click(sender As Object, e As EventArgs) Handles btnCancelAdd.Click
        pnlLV1Add.Visible = False
    End Sub

    Private Sub lblChanges_Click(sender As Object, e As EventArgs) Handles lblChanges.DoubleClick
        Dim myTitle As String = sender.text & " Report"
        Dim myHeaders As String = "Time Stamp_200,Item_150,Change_300,User_150"
        ' Code 270 is the one used by every logScan call here, so the report lists this form's
        ' changes.
        Dim myData As String(,) = dbStockFlagChanges("270")
        ShowReport(myTitle, myHeaders, myData)

    End Sub

End Class
