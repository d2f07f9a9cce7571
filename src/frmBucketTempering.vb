''' <summary>
''' Shows tempering bucket capacity for one date, per location or for all locations. It lets the
''' user edit default maxima and ratios, change one bucket, or add a new one. Load copies each
''' default and the activation flag into a control and keeps the starting value in that control's
''' Tag. The save and closing handlers compare against those Tags to decide what to write and log.
''' loadDetails refills lv1 from the shared detail array and runs after date or location changes and
''' after every save. The change panel and the add panel are shown one at a time.
''' </summary>
Public Class frmBucketTempering
#Region "Member variables / enumerations / properties"
    ''' <summary>
    ''' The members dt, loc, max, val and avail are in the same order as the five columns
    ''' loadDetails adds for each row.
    ''' </summary>
    Public Enum col
        dt
        loc
        max
        val
        avail
    End Enum
#End Region
    ''' <summary>
    ''' Rows from the last query: column 0 date, 1 location, 2 max, 3 value. They are held as text
    ''' and converted implicitly where loadDetails does arithmetic on them.
    ''' </summary>
    Private detail(,) As String
#Region "Form"
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(ActiveControl, True, True, True, True) 'Handles the return as a tab
            ' Suppressing the key stops the Enter from also reaching the control that had focus.
            e.SuppressKeyPress = True
        End If
    End Sub
#End Region
#Region "Form Events"
    Private Sub frmBuckets_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The C11 and C16 keys hold default bucket maxima, and the T and H keys hold the thin and
        ' heavy ratio parts used in the example label.
        txtC11.Text = dbBucketDefault("C11")
        txtC16.Text = dbBucketDefault("C16")
        txtC11T.Text = dbBucketDefault("C11T")
        txtC11H.Text = dbBucketDefault("C11H")
        txtC16T.Text = dbBucketDefault("C16T")
        txtC16H.Text = dbBucketDefault("C16H")
        ckActive.Checked = dbReadControlField("BucketCTD_on") = "Y"
        ' The Tags keep the loaded text, so btnSaveTemp_Click writes only the fields that changed
        ' and can log old and new values.
        txtC11.Tag = txtC11.Text
        txtC16.Tag = txtC16.Text
        txtC11T.Tag = txtC11T.Text
        txtC11H.Tag = txtC11H.Text
        txtC16T.Tag = txtC16T.Text
        txtC16H.Tag = txtC16H.Text
        ckActive.Tag = ckActive.Checked
    End Sub
    Private Sub frmBuckets_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Sets the date to one day after today. Shown runs after Load, so the ratio boxes are
        ' already filled when loadDetails builds the example. Setting SelectedIndex raises
        ' cmbLoc_SelectedIndexChanged when the index actually changes.
        dt1.Value = calculateDaysAfter(1, Now.ToShortDateString, "")
        cmbLoc.SelectedIndex = 0
        loadDetails()
    End Sub
    Private Sub frmSystem_Users_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The flag is written as Y or N on every close, but it is logged only when it differs from
        ' the value read at load.
        dbUpdateControlField("BucketCTD_on", IIf(ckActive.Checked, "Y", "N"))
        If ckActive.Tag <> ckActive.Checked Then
            logScan("250", "bucket activation changed", String.Format("Changed from {0} to {1}", ckActive.Tag, ckActive.Checked))
        End If
    End Sub
#End Region
#Region "Load listview"
    ''' <summary>
    ''' Bound to CloseUp, so the list reloads when the calendar drop-down closes.
    ''' </summary>
    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.CloseUp
        loadDetails()
    End Sub

    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        loadDetails()
    End Sub
    Private Sub loadDetails()
        ' Empty or All uses the tempering query across locations; any other text queries that one
        ' location.
        If cmbLoc.Text = "" Or cmbLoc.Text = "All" Then
            detail = dbBucketValueTempering(dt1.Value)
        Else
            detail = dbBucketValues(dt1.Value, cmbLoc.Text)
        End If
        lv1.Items.Clear()
        For cRow = 0 To UBound(detail)
            ' Example: max 500, value 460 gives avail 40, and 10% of max is 50, so the row is
            ' Pink. Value 400 gives avail 100, which is under the 25% mark of 125, so the row is
            ' PaleGoldenrod. Avail of zero or less is OrangeRed.
            Dim avail As Double = detail(cRow, 2) - detail(cRow, 3)
            Dim pct10 As Double = detail(cRow, 2) * 0.1
            Dim pct25 As Double = detail(cRow, 2) * 0.25
            ' The list was cleared above, so Items(cRow) is always the item just added.
            lv1.Items.Add(detail(cRow, 0))
            lv1.Items(cRow).SubItems.Add(detail(cRow, 1))
            lv1.Items(cRow).SubItems.Add(detail(cRow, 2))
            lv1.Items(cRow).SubItems.Add(detail(cRow, 3))
            lv1.Items(cRow).SubItems.Add(avail)
            ' The item's BackColor then colours every subitem, so the whole row is coloured.
            lv1.Items(cRow).UseItemStyleForSubItems = True
            If avail <= 0 Then
                lv1.Items(cRow).BackColor = Color.OrangeRed
            ElseIf avail < pct10 Then
                lv1.Items(cRow).BackColor = Color.Pink
            ElseIf avail < pct25 Then
                lv1.Items(cRow).BackColor = Color.PaleGoldenrod
            Else
                lv1.Items(cRow).BackColor = Color.White
            End If
        Next
        lblExample.Text = String.Format("Thin is logged to each bucket as a factor of Heavy. Example: Port Orange{0}", vbCrLf)
        ' Uses the C11 heavy and thin boxes. Example: Heavy 3 / Thin 2 = 1.5, so 10 SqFt of thin
        ' shows as 15.
        lblExample.Text += String.Format("Heavy {0} / Thin {1} = {2} ", txtC11H.Text, txtC11T.Text, Math.Round(dbl(txtC11H.Text) / dbl(txtC11T.Text), 3))
        lblExample.Text += String.Format("  ...10 SqFt of Thin logs as {0} SqFt", Math.Round(dbl(txtC11H.Text) / dbl(txtC11T.Text) * 10, 1))
    End Sub

#End Region
#Region "Set Defaults"
    Private Sub btnSaveTemp_Click(sender As Object, e As EventArgs) Handles btnSaveTemp.Click
        ' Each field is saved only when its text differs from its Tag. The max fields may prompt
        ' before the ratio fields are saved.
        If txtC11.Text <> txtC11.Tag Then UpdateCurrentBuckets("C11", txtC11)
        If txtC16.Text <> txtC16.Tag Then UpdateCurrentBuckets("C16", txtC16)

        If txtC11T.Text <> txtC11T.Tag Then UpdateCurrentBuckets("C11T", txtC11T)
        If txtC11H.Text <> txtC11H.Tag Then UpdateCurrentBuckets("C11H", txtC11H)
        If txtC16T.Text <> txtC16T.Tag Then UpdateCurrentBuckets("C16T", txtC16T)
        If txtC16H.Text <> txtC16H.Tag Then UpdateCurrentBuckets("C16H", txtC16H)
        ' The message appears even when no field changed.
        MsgBox("Defaults Saved")
        loadDetails()
    End Sub
    Private Sub UpdateCurrentBuckets(ByVal bucket As String, ByRef txt As TextBox)
        dbSetBucketDefault(bucket, txt.Text)
        ' Keys ending in H or T are ratio parts and are only saved and logged. Bucket max keys
        ' also offer to push the new max into existing buckets, logged as applying from dt1's date
        ' forward.
        If bucket.EndsWith("H") Or bucket.EndsWith("T") Then
            logScan("250", String.Format("Default for {0} ratio", bucket), _
                            String.Format("Changed from {0} to {1}", txt.Tag, txt.Text))
        Else
            logScan("250", String.Format("Default for {0} bucket", bucket), _
                        String.Format("Changed from {0} to {1}", txt.Tag, txt.Text))
            If MsgBox(String.Format("Change Max for buckets {0} from {1} to {2}", bucket, txt.Tag, txt.Text), MsgBoxStyle.YesNo, "Change existing buckets ?") = MsgBoxResult.Yes Then
                updateBuckets(dt1.Value, bucket, txt.Text)
                logScan("250", String.Format("Existing buckets {0}", bucket), _
                            String.Format("Changed from {0} to {1}, {2} forward", txt.Tag, txt.Text, dt1.Text))
            End If
        End If
        ' Refreshing the Tag stops a repeat save without edits from rewriting or relogging.
        txt.Tag = txt.Text
    End Sub
#End Region
#Region "Reports"
    Private Sub lblSalesBucket_Click(sender As Object, e As EventArgs) Handles lblBucketReport.DoubleClick
        Dim sTitle As String = sender.text
        ' Each comma-separated entry pairs a heading with the number after its underscore, and the
        ' string is passed to ShowReport as is.
        Dim sCol As String = "$Temper Date_120,C11_80,C16_80"
        Dim reportDetail(,) As String = dbBucketReportTempering(Me.dt1.Value)
        ShowReport(sTitle, sCol, reportDetail)
    End Sub
#End Region
#Region "Buckets Temper Date"
    Private Sub lv1_ItemMouseHover(sender As Object, e As ListViewItemMouseHoverEventArgs) Handles lv1.ItemMouseHover
        ' Location and date come from the hovered row's columns 1 and 0.
        Dim sLoc As String = _Right(lv1.Items(e.Item.Index).SubItems(1).Text, 2)
        Dim sDate As String = lv1.Items(e.Item.Index).SubItems(0).Text
        Dim sDetail As String = ""
        Dim iTotal As Double
        Dim htValues(,) As String = dbBucket_HT_Values(sDate, sLoc)
        For i = 0 To UBound(htValues)
            ' Each detail line shows columns 0, 1 and 3, and column 3 is summed for the total
            ' line.
            sDetail += String.Format("{0} - {1} - Actual SqFt: {2}{3}", htValues(i, 0), htValues(i, 1), htValues(i, 3), vbCrLf)
            ' iTotal is a Double, so the running total keeps fractional SqFt on each
            ' addition.
            iTotal += CDbl(htValues(i, 3))
        Next
        sDetail += String.Format("Total: {0}", iTotal)
        lblDetail.Text = sDetail
    End Sub
    ''' <summary>
    ''' Despite its name, this runs on DoubleClick. It hides the add panel and opens the change
    ''' panel for the first selected row.
    ''' </summary>
    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.DoubleClick
        If lv1.SelectedItems.Count > 0 Then
            pnlLV1Add.Visible = False
            pnlLV1Change.Visible = True
            fillForm(lv1.SelectedItems(0))
        End If
    End Sub
    ''' <summary>
    ''' The labels keep the row's original values and the text boxes hold editable copies, so
    ''' btnSaveDetail_Click can work out the difference.
    ''' </summary>
    Public Sub fillForm(ByVal item As ListViewItem)
        lblEta.Text = item.SubItems(0).Text
        lblLoc.Text = item.SubItems(1).Text
        lblMax.Text = item.SubItems(2).Text
        lblVal.Text = item.SubItems(3).Text
        txtMax.Text = item.SubItems(2).Text
        txtVal.Text = item.SubItems(3).Text
    End Sub
    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.DoubleClick
        ' Sets max equal to the current value, so after saving, avail is 0 and the row shows
        ' OrangeRed.
        txtMax.Text = txtVal.Text
    End Sub
    Private Sub btnSaveDetail_Click(sender As Object, e As EventArgs) Handles btnSaveDetail.Click
        ' The value is sent as a change, not a total: 400 to 450 gives 50. A fractional difference
        ' is rounded when it is stored in the Integer.
        Dim iChange As Integer = dbl(txtVal.Text) - dbl(lblVal.Text)
        updateBucket(lblEta.Text, lblLoc.Text, iChange)
        dbSetBucketDefault(lblEta.Text, lblLoc.Text, txtMax.Text)
        pnlLV1Change.Visible = False
        loadDetails()
    End Sub
    Private Sub btnCancelDetail_Click(sender As Object, e As EventArgs) Handles btnCancelDetail.Click
        pnlLV1Change.Visible = False
    End Sub
#Region "Add bucket"
    Private Sub btnLV1Add_Click(sender As Object, e As EventArgs) Handles btnLV1Add.Click
        pnlLV1Change.Visible = False
        pnlLV1Add.Visible = True
        dtVL1Add.Value = dt1.Value
        ' Clearing the index first means that if the location text matches no item, the index
        ' stays -1 and Save stays disabled. A match raises SelectedIndexChanged, which prefills
        ' the default and validates.
        cmbLV1Add.SelectedIndex = -1
        cmbLV1Add.Text = cmbLoc.Text
        If cmbLV1Add.SelectedIndex = -1 Then btnSaveAdd.Enabled = False
    End Sub
    Private Sub dtVL1Add_CloseUp(sender As Object, e As EventArgs) Handles dtVL1Add.CloseUp
        ValidateNewBucket()
    End Sub
    Private Sub cmbLV1Add_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLV1Add.SelectedIndexChanged
        ' The prefill comes from the default boxes' current text, which may be unsaved.
        Select Case Me.cmbLV1Add.Text
            Case "C11"
                txtLV1Add.Text = txtC11.Text
            Case "C16"
                txtLV1Add.Text = txtC16.Text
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
    Private Function glassBucket(ByVal val As String) As mDataSQL.buckets
        Select Case val
            Case "C11" : Return mDataSQL.buckets._C11
            Case "C16" : Return mDataSQL.buckets._C16
        End Select
    End Function
    Private Sub btnSaveAdd_Click(sender As Object, e As EventArgs) Handles btnSaveAdd.Click
        ' Incrementing by zero creates the bucket, and then its max is set from txtLV1Add.
        incrementBucket(dtVL1Add.Value, glassBucket(cmbLV1Add.Text), 0)
        dbSetBucketDefault(dtVL1Add.Value, cmbLV1Add.Text, txtLV1Add.Text)
        pnlLV1Add.Visible = False
        loadDetails()
    End Sub
    Private Sub btnCancelAdd_Click(sender As Object, e As EventArgs) Handles btnCancelAdd.Click
        pnlLV1Add.Visible = False
    End Sub
#End Region
#Region "Bucket Changes Report"
    Private Sub lblChanges_Click(sender As Object, e As EventArgs) Handles lblChanges.DoubleClick
        Dim sTitle As String = sender.text & " Report"
        Dim sCol As String = "Time Stamp_200,Item_150,Change_300,User_150"
        ' Reads the changes logged under the same 250 code that logScan uses throughout this form.
        Dim changeDetail(,) As String = dbStockFlagChanges("250")
        ShowReport(sTitle, sCol, changeDetail)
    End Sub
#End Region
#End Region

End Class
