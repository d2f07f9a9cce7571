' Shows assembly balances for one category and one source location in a filterable list, and moves
' a chosen quantity of a chosen item to another location. Review fetches the balances into
' AssyBal. loadLV1 turns them into ListViewItems kept in myNsList, and applyFilter copies the
' matching ones into lv1. A right-click or double-click stores a hit test in hit, which loadData
' and the copy menu read. loadData opens the transfer panel and locks the list. Process validates
' the quantity, transfers, logs, may unbuild, and then unlocks and reruns Review.
Imports System.Windows.Forms.ListView
Imports System.Windows.Forms.ListViewItem

Public Class frmWIP_Transfer
    ''' <summary>
    ''' Sub-item indexes of a list row, in the order loadLV1 adds them; Part is the item's own Text
    ''' at index 0.
    ''' </summary>
    Enum col
        Part
        Desc
        loc
        oh
        bo
        oo
        ro
    End Enum
    Dim AssyBalR() As com.netsuite.webservices.Record
    ''' <summary>
    ''' Indexed as (assembly, location row, field); field 0 is the id, 1 part, 2 description, 3
    ''' location, 4 to 7 the quantity columns and 8 a flag treated as Boolean.
    ''' </summary>
    Dim AssyBal(,,) As String = {}
    ''' <summary>
    ''' Master copy of every row built, so filtering can rebuild lv1 without losing rows.
    ''' </summary>
    Dim myNsList As New List(Of ListViewItem)
    Dim hit As ListViewHitTestInfo

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            'prevent weird beeping
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmWIP_NetsuiteReview_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmbLoc1.Text = readReg("QEC_WIP_Loc", "")
    End Sub
    ''' <summary>
    ''' Saving the location here lets Load restore it next time; the lime button marks the list as
    ''' stale until Review resets it.
    ''' </summary>
    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc1.SelectedIndexChanged, cmbType.SelectedIndexChanged
        writeReg("QEC_WIP_Loc", cmbLoc1.Text)
        btnReviewNS.BackColor = Drawing.Color.Lime
    End Sub
    Private Sub btnReviewNS_Click(sender As Object, e As EventArgs) Handles btnReviewNS.Click, btnRefresh.Click
        Review()
    End Sub
    Private Sub Review()
        If cmbType.Text = "" Then MsgBox("Select a single WIP category") : Exit Sub
        prepNS(frmWIP_Main)
        pnlCreate.Visible = False
        btnReviewNS.BackColor = Drawing.SystemColors.Control
        ' Only the first two characters of the category and location are used as codes.
        AssyBalR = getAssemblyBalance(_Left(cmbType.Text, 2))
        AssyBal = getAssemblyBalance(AssyBalR, cmbLoc1.Text)
        loadLV1()
    End Sub
    Private Sub loadLV1()
        ' A 1-pixel-wide image list of height 25 forces each row to 25 pixels.
        setLV_row_Height(lv1, 25)
        lv1.Items.Clear()
        myNsList.Clear()
        If AssyBal.Length = 0 Then Return

        ' The first location row of an assembly shows part and description; each further row
        ' leaves both blank so the item is not repeated.
        For R = 0 To UBound(AssyBal, 1)
            For m = 0 To UBound(AssyBal, 2)
                'suppress WIP items
                If AssyBal(R, m, 8) Then Continue For
                Dim myLV1 As New ListViewItem
                If m = 0 Then
                    myLV1.Text = AssyBal(R, m, 1)
                    myLV1.SubItems.Add(AssyBal(R, m, 2))
                Else
                    myLV1.SubItems.Add("")
                End If
                ' The Tag keeps id, part and description on every row, so any row can be opened.
                myLV1.Tag = New String() {AssyBal(R, m, 0), AssyBal(R, m, 1), AssyBal(R, m, 2)}
                myLV1.SubItems.Add(_Left(AssyBal(R, m, 3), 2))
                myLV1.SubItems.Add(AssyBal(R, m, 4))
                myLV1.SubItems.Add(AssyBal(R, m, 5))
                myLV1.SubItems.Add(AssyBal(R, m, 6))
                myLV1.SubItems.Add(AssyBal(R, m, 7))
                myNsList.Add(myLV1)
            Next
        Next
        ' Reapplies the current filter text, so a refresh keeps the user's filter.
        applyFilter(txtFilter.Text)
    End Sub
    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        applyFilter(txtFilter.Text)
        ' Hidden because the clicked row may no longer be shown.
        pnlCreate.Visible = False
    End Sub
    Private Sub applyFilter(ByVal value As String)
        Dim filteredList As New List(Of ListViewItem)
        For Each eItem In myNsList
            ' Matches part or description, ignoring case and outer spaces. An empty filter matches
            ' every row. Continuation rows have blank part and description, so any non-empty
            ' filter drops them.
            If eItem.SubItems(0).Text.ToLower.Contains(value.ToLower.Trim) Or eItem.SubItems(1).Text.ToLower.Contains(value.ToLower.Trim) Then
                filteredList.Add(eItem)
            End If
        Next

        lv1.Items.Clear()
        lv1.Items.AddRange(filteredList.ToArray)
    End Sub

    Private Sub setLV_row_Height(ByRef lv As ListView, ByVal ht As Integer)
        Dim myImageList As New ImageList()
        myImageList.ImageSize = New Size(1, ht)
        lv.SmallImageList = myImageList
    End Sub
    Private Sub LV2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv1.MouseDown
        If e.Button = MouseButtons.Right Then
            hit = lv1.HitTest(e.Location)
            popup.Show(sender, e.Location)
        End If
    End Sub
    Private Sub LV2_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lv1.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            hit = lv1.HitTest(e.Location)
            loadData()
        End If
    End Sub
    Private Sub mnuCreateWO_Click(sender As Object, e As EventArgs) Handles mnuCreateWO.Click
        loadData()
    End Sub
    Private Sub loadData()
        ' A click on empty space gives no sub-item and opens nothing.
        If hit.SubItem Is Nothing Then Exit Sub
        Dim ee As String() = CType(hit.Item.Tag, String())
        lblNSID.Text = ee(0) 'ns.itemid
        lblPart.Text = ee(1) 'ns.item
        'everything else
        lblDesc.Text = ee(2) 'ns.description
        lblLoc.Text = hit.Item.SubItems(col.loc).Text
        lblOH.Text = hit.Item.SubItems(col.oh).Text
        lblBO.Text = hit.Item.SubItems(col.bo).Text
        lblOO.Text = hit.Item.SubItems(col.oo).Text
        lblRO.Text = hit.Item.SubItems(col.ro).Text
        pnlCreate.Visible = True
        cmbLoc2.Focus()
        ' Keeps the selection fixed while the panel is open; only Cancel or a successful save
        ' unlock it.
        lockForm(True)
    End Sub
    ''' <summary>
    ''' True arrives as -1, and Not -1 is 0, so the controls are disabled. False arrives as 0, and
    ''' Not 0 is -1, which re-enables them.
    ''' </summary>
    Private Sub lockForm(ByVal lock As Integer)
        cmbLoc1.Enabled = Not lock
        cmbType.Enabled = Not lock
        btnReviewNS.Enabled = Not lock
        txtFilter.Enabled = Not lock
        btnRefresh.Enabled = Not lock
        lv1.Enabled = Not lock
    End Sub
    Private Sub cmbLoc2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc2.SelectedIndexChanged
        SetTransferOption()
    End Sub
    Private Sub SetTransferOption()
        ' Each character of the flag belongs to one destination code, 01, 07 or 06, in that order.
        Dim flag As String = dbGetStockFlag(lblPart.Text)
        If flag Is Nothing Then Return

        lblFlag.Text = flag
        Dim e As Char() = flag.ToCharArray
        If cmbLoc2.Text <> "" Then
            If _Left(cmbLoc2.Text, 2) = "01" Then SelectDefault(e(0)) 'Sarasota
            If _Left(cmbLoc2.Text, 2) = "07" Then SelectDefault(e(1)) 'Port Orange
            If _Left(cmbLoc2.Text, 2) = "06" Then SelectDefault(e(2)) 'Albemarle
        End If
    End Sub
    ''' <summary>
    ''' "F" ticks RAW and "S" ticks WIP; any other character leaves both boxes as they were.
    ''' </summary>
    Private Sub SelectDefault(ByVal flag As String)
        If flag = "F" Then ckRAW.Checked = True
        If flag = "S" Then ckWIP.Checked = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Process()
    End Sub
    Private Sub Process()
        If cmbLoc2.Text = "" Then _
            MsgBox("Select a Destination") : Return

        If cmbLoc2.Text = cmbLoc1.Text Then _
            MsgBox("Select a Different Destination than this one") : Return

        ' Checks run in order and stop at the first failure. For example, 2.5 is positive but
        ' truncates to 2, so it is rejected as not whole.
        If dbl(txtQty.Text) <= 0 Then _
            MsgBox("Enter Quantity Greater than Zero") : Return

        If dbl(txtQty.Text) <> Math.Truncate(dbl(txtQty.Text)) Then _
            MsgBox("Enter a Whole Quantity") : Return

        If dbl(txtQty.Text) > dbl(lblOH.Text) Then _
            MsgBox("Enter Quantity Less than On-Hand") : Return

        Dim msg As String = IIf(ckRAW.Checked, String.Format("{0}and Convert to RAW materials", vbCrLf), "")
        Dim fMsg As String = String.Format("Are you sure you want to Transfer {0}ea. of this item{1}?", txtQty.Text, msg)
        If MsgBox(fMsg, vbYesNo, String.Format("{0}", lblPart.Text)) <> vbYes Then Exit Sub

        Dim nsid As String = lblNSID.Text
        Dim item As String = lblPart.Text
        Dim locfrom As String = _Left(cmbLoc1.Text, 2)
        Dim locto As String = _Left(cmbLoc2.Text, 2)
        Dim qty As Integer = dbl(txtQty.Text)
        Dim message As String = ""
        'create qe_adjust item
        prepNS(frmWIP_Main)
        ' The quantity goes as the typed text, while the log entries use the integer qty.
        If immediateTransfer(nsid, item, txtQty.Text, locto, locfrom, message) Then
            dblogTransaction(500, item, "M", locfrom, locto, message, item, qty, "W", 0, qty, "", "")
            'create qe_adjust item unbuild into RAW materials
            If ckRAW.Checked Then
                ' The unbuild runs only after a successful transfer, and at the destination, which
                ' is why that location is logged as both from and to. If the transfer fails, the
                ' panel stays open and the form stays locked.
                If unBuildAssembly(item, nsid, locto, qty, message) Then
                    dblogTransaction(500, item, "U", locto, locto, message, item, qty, "W", 0, qty, "", "")
                End If
            End If
            'refresh
            pnlCreate.Visible = False
            lockForm(False)
            Review()
        End If
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closes without refreshing, since nothing was changed.
        pnlCreate.Visible = False
        lockForm(False)
    End Sub
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        ' Copies the trimmed text of the right-clicked cell and ignores blank cells.
        If hit.SubItem Is Nothing Then Exit Sub
        If hit.SubItem.Text.Trim = "" Then Exit Sub
        Clipboard.SetText(String.Format("{0}", hit.SubItem.Text.Trim))
    End Sub
End Class
