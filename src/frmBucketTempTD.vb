''' <summary>
''' A window for viewing and editing buckets for a chosen date, with four default values (T11, H11,
''' T16, H16) and an on/off flag for the feature. loadDetails fills lv1 from the shared detail
''' array, either for all locations or for one, and colours each row by how much room is left.
''' Double-clicking a row opens the change panel, and btnLV1Add opens the add panel. Saving from
''' either panel writes through the db helpers and then calls loadDetails again. The defaults and
''' the flag are read on Load; the flag is written back on Closing, and the defaults only when
''' btnSaveTemp is clicked.
''' </summary>
Public Class frmBucketTempTD
    ''' <summary>
    ''' Gives the column positions in each detail row. fillForm also uses them as ListView subitem
    ''' indexes, since the item text is subitem 0, so this order must match the order of the columns
    ''' added in loadDetails.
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
        ' Enter moves focus to the next control in tab order. Suppressing the key press stops it
        ' from also reaching the focused control.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frmBuckets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt11T.Text = dbBucketDefault("T11")
        txt11H.Text = dbBucketDefault("H11")
        txt16T.Text = dbBucketDefault("T16")
        txt16H.Text = dbBucketDefault("H16")
        ' The checkbox is on only when the stored control field is exactly "Y". Closing writes it
        ' back as "Y" or "N".
        ckActive.Checked = dbReadControlField("BucketTD_on") = "Y"
    End Sub
    Private Sub frmBuckets_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The date picker opens on the day after today.
        dt1.Value = calculateDaysAfter(1, Now.ToShortDateString, "")
        cmbLoc.SelectedIndex = 0
        loadDetails()
    End Sub
    Private Sub frmSystem_Users_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        dbUpdateControlField("BucketTD_on", IIf(ckActive.Checked, "Y", "N"))
    End Sub
    ''' <summary>
    ''' This handles CloseUp, not ValueChanged, so the list reloads only when the calendar drop-down
    ''' closes.
    ''' </summary>
    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.CloseUp
        loadDetails()
    End Sub
    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        loadDetails()
    End Sub
    Private Sub loadDetails()
        ' A blank or "All" location loads every location for the date. Any other text filters by
        ' that location.
        If cmbLoc.Text = "" Or cmbLoc.Text = "All" Then
            detail = dbBucketValueTempTD(CStr(dt1.Value))
        Else
            detail = dbBucketValues(CStr(dt1.Value), cmbLoc.Text)
        End If
        Dim avail As Double
        Dim quarter As Double
        Dim dime As Double

        lv1.Items.Clear()
        ' Rows are added in array order to a cleared list, so lv1.Items(x) is always the row just
        ' added for detail row x.
        For x As Integer = 0 To UBound(detail)
            ' Available room is max minus val. For example, max 100 and val 80 give avail 20. That
            ' is below a quarter (25) but not below a tenth (10), so the row turns PaleGoldenrod.
            avail = CDbl(detail(x, col.max)) - CDbl(detail(x, col.val))
            dime = CDbl(detail(x, col.max)) * 0.1
            quarter = CDbl(detail(x, col.max)) * 0.25

            lv1.Items.Add(detail(x, col.dt))
            lv1.Items(x).SubItems.Add(detail(x, col.loc))
            lv1.Items(x).SubItems.Add(detail(x, col.max))
            lv1.Items(x).SubItems.Add(detail(x, col.val))
            lv1.Items(x).SubItems.Add(CStr(avail))
            lv1.Items(x).UseItemStyleForSubItems = True

            ' The first match wins. Full or over-full rows turn OrangeRed, then under 10% left
            ' turns Pink, then under 25% left turns PaleGoldenrod.
            If avail <= 0 Then
                lv1.Items(x).BackColor = Color.OrangeRed
            ElseIf avail < dime Then
                lv1.Items(x).BackColor = Color.Pink
            ElseIf avail < quarter Then
                lv1.Items(x).BackColor = Color.PaleGoldenrod
            Else
                lv1.Items(x).BackColor = Color.White
            End If
        Next

    End Sub
    Private Sub btnSaveTemp_Click(sender As Object, e As EventArgs) Handles btnSaveTemp.Click
        dbSetBucketDefault("T11", txt11T.Text)
        dbSetBucketDefault("H11", txt11H.Text)
        dbSetBucketDefault("T16", txt16T.Text)
        dbSetBucketDefault("H16", txt16H.Text)
        MsgBox("Defaults Saved")
    End Sub
    Private Sub lblSalesBucket_Click(sender As Object, e As EventArgs) Handles lblBucketReport.DoubleClick
        ' The label's own text becomes the CSV title. This local col is a header string and hides
        ' the col enum inside this handler.
        Dim ttl As String = sender.text
        Dim col As String = "$TD,T11,H11,T16,H16"
        Dim data(,) As String = dbBucketReportTmpD(CStr(dt1.Value))
        writeCSV(ttl, col, data, True)
    End Sub
    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.DoubleClick

        If lv1.SelectedItems.Count > 0 Then
            pnlLV1Add.Visible = False
            pnlLV1Change.Visible = True
            fillForm(lv1.SelectedItems(0))
        End If
    End Sub
    Sub fillForm(item As ListViewItem)
        ' The labels keep the row's original values, and the text boxes hold the editable copies.
        ' btnSaveDetail compares the two.
        lblEta.Text = item.SubItems(col.dt).Text
        lblLoc.Text = item.SubItems(col.loc).Text
        lblMax.Text = item.SubItems(col.max).Text
        lblVal.Text = item.SubItems(col.val).Text
        txtMax.Text = item.SubItems(col.max).Text
        txtVal.Text = item.SubItems(col.val).Text
    End Sub
    Private Sub lblClose_Click(sender As Object, e As EventArgs) Handles lblClose.DoubleClick
        ' Setting max equal to the current val leaves zero room, so after saving the row shows as
        ' full (OrangeRed).
        txtMax.Text = txtVal.Text
    End Sub
    Private Sub btnSaveDetail_Click(sender As Object, e As EventArgs) Handles btnSaveDetail.Click
        ' Only the change is sent to updateBucket. For example, an original val of 40 edited to 55
        ' sends 15. The result is stored as an Integer, so fractions are rounded.
        Dim newVal As Integer = dbl(txtVal.Text) - dbl(lblVal.Text)
        updateBucket(lblEta.Text, lblLoc.Text, CStr(newVal))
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
        ' After the filter text is copied in, a location such as "All" selects no entry. Save then
        ' stays disabled until a real bucket is picked.
        cmbLV1Add.SelectedIndex = -1
        cmbLV1Add.Text = Me.cmbLoc.Text
        If cmbLV1Add.SelectedIndex = -1 Then btnSaveAdd.Enabled = False
    End Sub
    Private Sub dtVL1Add_CloseUp(sender As Object, e As EventArgs) Handles dtVL1Add.CloseUp
        ValidateNewBucket()
    End Sub
    Private Sub cmbLV1Add_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLV1Add.SelectedIndexChanged
        ' The new bucket's max is pre-filled from the matching default text box as currently
        ' typed, which may not be saved yet.
        Select Case cmbLV1Add.Text
            Case "T11" : txtLV1Add.Text = txt11T.Text
            Case "H11" : txtLV1Add.Text = txt11H.Text
            Case "T16" : txtLV1Add.Text = txt16T.Text
            Case "H16" : txtLV1Add.Text = txt16H.Text
        End Select
        ValidateNewBucket()
    End Sub
    Private Sub ValidateNewBucket()
        Dim sqft As String = dbBucketValue(CStr(dtVL1Add.Value), cmbLV1Add.Text)
        If cmbLV1Add.SelectedIndex = -1 Then
            btnSaveAdd.Enabled = False
        ElseIf sqft <> "" Then
            MsgBox("Bucket already exists")
            btnSaveAdd.Enabled = False
        Else
            btnSaveAdd.Enabled = True
        End If
    End Sub
    Private Function glassBucket(val As String) As buckets
        Dim result As buckets
        Select Case val
            Case "T11" : result = buckets._T11
            Case "H11" : result = buckets._H11
            Case "T16" : result = buckets._T16
            Case "H16" : result = buckets._H16
        End Select
        Return result
    End Function
    Private Sub btnSaveAdd_Click(sender As Object, e As EventArgs) Handles btnSaveAdd.Click
        ' The bucket is created by adding zero, and then its max is stored separately.
        incrementBucket(CStr(dtVL1Add.Value), glassBucket(cmbLV1Add.Text), 0)
        dbSetBucketDefault(CStr(dtVL1Add.Value), cmbLV1Add.Text, txtLV1Add.Text)
        pnlLV1Add.Visible = False
        loadDetails()
    End Sub
    Private Sub btnCancelAdd_Click(sender As Object, e As EventArgs) Handles btnCancelAdd.Click
        pnlLV1Add.Visible = False
    End Sub

End Class
