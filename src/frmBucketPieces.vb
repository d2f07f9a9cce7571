''' <summary>
''' Shows bucket capacity by date and location in a list view, coloured by how much room is left,
''' and lets the user edit the 01P, 06P and 07P default maximums, adjust one bucket, or add a new
''' one. Load copies each default into the control's Tag, and saves and log entries compare against
''' that Tag. Shown picks the date and location and fills the list. Any change of date or location,
''' and every save, calls loadDetails again. Two panels, pnlLV1Change and pnlLV1Add, hold the edits,
''' and closing the form writes back the activation flag.
''' </summary>
Public Class frmBucketPieces
    ''' <summary>
    ''' Column indexes shared by the rows of detail and by the list view subitems, so their order
    ''' must match the order loadDetails adds subitems.
    ''' </summary>
    Enum col
        dt
        loc
        max
        val
        avail
    End Enum
    Private detail(,) As String

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then  'pressing enter key
            ' Moves focus forward to the next tab stop, wrapping from the last control to the
            ' first.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True               'don't send keys
        End If
    End Sub

    Private Sub frmBuckets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt01.Text = dbBucketDefault("01P")
        txt06.Text = dbBucketDefault("06P")
        txt07.Text = dbBucketDefault("07P")
        ckActive.Checked = dbReadControlField("BucketPC_on") = "Y"
        ' The Tags keep the loaded defaults as the baseline that btnSaveVal_Click compares against
        ' and that the change logs quote.
        txt01.Tag = dbBucketDefault("01P")
        txt06.Tag = dbBucketDefault("06P")
        txt07.Tag = dbBucketDefault("07P")
        ckActive.Tag = ckActive.Checked
    End Sub

    Private Sub frmBuckets_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        dt1.Value = calculateDaysAfter(1, Now.ToShortDateString, "")
        cmbLoc.SelectedIndex = 0
        loadDetails()
    End Sub

    Private Sub frmSystem_Users_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        dbUpdateControlField("BucketPC_on", IIf(ckActive.Checked, "Y", "N"))
        ' The flag is written on every close, but a log entry is made only when the state differs
        ' from the value stored in the Tag at load.
        If ckActive.Tag <> ckActive.Checked Then logScan("270", "bucket activation changed", $"Changed from {ckActive.Tag} to {ckActive.Checked}")
    End Sub

    ''' <summary>
    ''' Runs on CloseUp, so the list reloads only after the date dropdown closes, not on each value
    ''' change.
    ''' </summary>
    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.CloseUp
        loadDetails()
    End Sub

    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        loadDetails()
    End Sub

    Private Sub loadDetails()
        ' A blank location or "All" uses the query across all locations; any other text filters by
        ' that location.
        If cmbLoc.Text = "" Or cmbLoc.Text = "All" Then
            detail = dbBucketValuePieces(dt1.Value)
        Else
            detail = dbBucketValues(dt1.Value, cmbLoc.Text)
        End If
        lv1.Items.Clear()
        ' Row x of detail becomes list item x, which holds because the list was just cleared.
        For x As Integer = 0 To UBound(detail)
            ' The string cells convert to Double. For example, max 200 and val 170 give avail 30,
            ' pct10 20 and pct25 50, so the row is PaleGoldenrod.
            Dim avail As Double = detail(x, col.max) - detail(x, col.val)
            Dim pct10 As Double = detail(x, col.max) * 0.1
            Dim pct25 As Double = detail(x, col.max) * 0.25
            lv1.Items.Add(detail(x, col.dt))
            lv1.Items(x).SubItems.Add(detail(x, col.loc))
            lv1.Items(x).SubItems.Add(detail(x, col.max))
            lv1.Items(x).SubItems.Add(detail(x, col.val))
            lv1.Items(x).SubItems.Add(CStr(avail))
            ' Makes the whole row take the item's BackColor.
            lv1.Items(x).UseItemStyleForSubItems = True
            If avail <= 0 Then
                lv1.Items(x).BackColor = Color.OrangeRed
            ElseIf avail < pct10 Then
                lv1.Items(x).BackColor = Color.Pink
            ElseIf avail < pct25 Then
                lv1.Items(x).BackColor = Color.PaleGoldenrod
            Else
                lv1.Items(x).BackColor = Color.White
            End If
        Next
    End Sub

    Private Sub btnSaveVal_Click(sender As Object, e As EventArgs) Handles btnSaveVal.Click
        ' Only boxes whose text differs from the loaded value are saved.
        If txt01.Tag <> txt01.Text Then UpdateCurrentBuckets("01P", txt01)
        If txt06.Tag <> txt06.Text Then UpdateCurrentBuckets("06P", txt06)
        If txt07.Tag <> txt07.Text Then UpdateCurrentBuckets("07P", txt07)
        MsgBox("Defaults Saved")
        loadDetails()
    End Sub

    ''' <summary>
    ''' Saves and logs the new default, optionally applies it to existing buckets from the selected
    ''' date forward, then resets the Tag so a later save does not repeat the change.
    ''' </summary>
    Private Sub UpdateCurrentBuckets(bucket As String, ByRef txt As TextBox)
        dbSetBucketDefault(bucket, txt.Text)
        logScan("270", $"Default for {bucket} bucket", $"Changed from {txt.Tag} to {txt.Text}")
        If MsgBox($"Change Max for existing {bucket} buckets from {txt.Tag} to {txt.Text}", MsgBoxStyle.YesNo, "Change existing buckets ?") = MsgBoxResult.Yes Then
            updateBuckets(dt1.Value, bucket, txt.Text)
            logScan("270", $"Existing buckets {bucket}", $"Changed from {txt.Tag} to {txt.Text}, {dt1.Text} forward")
        End If
        txt.Tag = txt.Text
    End Sub

    Private Sub lblBucketReport_Click(sender As Object, e As EventArgs) Handles lblBucketReport.DoubleClick
        Dim title As String = sender.text
        Dim fields As String = "$ETA_120,01_80,06_80,07_80"
        Dim data(,) As String = dbBucketReportPieces(dt1.Value)
        ShowReport(title, fields, data)
    End Sub

    ''' <summary>
    ''' Runs on DoubleClick. It hides the add panel so only one edit panel is visible.
    ''' </summary>
    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.DoubleClick
        If lv1.SelectedItems.Count > 0 Then
            pnlLV1Add.Visible = False
            pnlLV1Change.Visible = True
            fillForm(lv1.SelectedItems(0))
        End If
    End Sub

    Sub fillForm(item As ListViewItem)
        ' The col values index the subitems, and subitem 0 is the item's own text, which is the
        ' date.
        lblEta.Text = item.SubItems(col.dt).Text
        lblLoc.Text = item.SubItems(col.loc).Text   'Location
        lblMax.Text = item.SubItems(col.max).Text
        lblVal.Text = item.SubItems(col.val).Text
        txtMax.Text = item.SubItems(col.max).Text
        txtVal.Text = item.SubItems(col.val).Text
    End Sub

    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.DoubleClick
        ' Setting max to the current value makes avail zero once saved. For example, val 170 gives
        ' max 170, and the row shows OrangeRed.
        txtMax.Text = txtVal.Text
    End Sub

    Private Sub btnSaveDetail_Click(sender As Object, e As EventArgs) Handles btnSaveDetail.Click
        ' The new value minus the old value, rounded to an Integer, is passed as a change. For
        ' example, 170 changed to 185 sends 15.
        Dim diff As Integer = CInt(dbl(txtVal.Text) - dbl(lblVal.Text))
        updateBucket(lblEta.Text, lblLoc.Text, CStr(diff))
        ' The max is saved even when it was not changed.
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
        ' Clearing the index and then assigning Text selects a matching item if one exists. For
        ' text such as "All", the index stays -1 and save is disabled.
        cmbLV1Add.SelectedIndex = -1
        cmbLV1Add.Text = cmbLoc.Text
        If cmbLV1Add.SelectedIndex = -1 Then btnSaveAdd.Enabled = False
    End Sub

    Private Sub dtVL1Add_CloseUp(sender As Object, e As EventArgs) Handles dtVL1Add.CloseUp
        ValidateNewBucket()
    End Sub

    Private Sub cmbLV1Add_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLV1Add.SelectedIndexChanged
        ' Fills in the max from the default boxes, including any edits not yet saved.
        Select Case cmbLV1Add.Text
            Case "01P"
                txtLV1Add.Text = txt01.Text
            Case "06P"
                txtLV1Add.Text = txt06.Text
            Case "07P"
                txtLV1Add.Text = txt07.Text
        End Select
        ValidateNewBucket()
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
        ' Creates the bucket with a zero increment, then sets its maximum.
        incrementBucket(dtVL1Add.Value, orderBucket(cmbLV1Add.Text), 0)
        dbSetBucketDefault(dtVL1Add.Value, cmbLV1Add.Text, txtLV1Add.Text)
        pnlLV1Add.Visible = False
        loadDetails()
    End Sub

    Private Sub btnCancelAdd_Click(sender As Object, e As EventArgs) Handles btnCancelAdd.Click
        pnlLV1Add.Visible = False
    End Sub

    Private Sub lblChanges_Click(sender As Object, e As EventArgs) Handles lblChanges.DoubleClick
        Dim title As String = sender.text & " Report"
        Dim fields As String = "Time Stamp_200,Item_150,Change_300,User_150"
        ' Lists changes logged under code "270", the same code the logScan calls on this form use.
        Dim data(,) As String = dbStockFlagChanges("270")
        ShowReport(title, fields, data)
    End Sub

End Class
