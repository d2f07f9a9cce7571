' Lets a user pick a WIP category and location, fetch assembly balances from NetSuite, and create
' a work order or print a label for one listed item. Review fills AssyBal, and loadLV2 rebuilds
' myNsList from it. applyFilter and colorformat then show and style the matching subset in lv1. A
' double-click or the popup menu stores the clicked cell in hit, and loadData copies that row into
' the create panel, locking the rest of the form until Create succeeds or Cancel is pressed.
Imports QE_Creator.com.netsuite.webservices
Public Class frmWIP_Create_WO


    Private AssyBalR() As Record
    ''' <summary>
    ''' Indexed as (row, level, field); it stays empty until Review runs, which loadLV2 detects
    ''' through Length.
    ''' </summary>
    Private AssyBal As String(,,) = New String(-1, -1, -1) {}
    ''' <summary>
    ''' Holds every built row regardless of the filter, so the filter text can change without
    ''' fetching again.
    ''' </summary>
    Private myNsList As New List(Of ListViewItem)

    ''' <summary>
    ''' Values are subitem indexes within each row, where Part is the item's own Text, so they must
    ''' match the order loadLV2 adds columns.
    ''' </summary>
    Public Enum col
        Part = 0
        Desc = 1
        loc = 2
        oh = 3
        bo = 4
        oo = 5
        ro = 6
    End Enum
    Private hit As ListViewHitTestInfo


    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moves focus to the next control in tab order, wrapping at the end, and suppresses
            ' the key so the focused control never receives the Enter.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub



    Private Sub frmWIP_NetsuiteReview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'set location
        cmbLoc.Text = readReg("QEC_WIP_Loc", "")
        ckLabelPaper.Checked = readReg("QEC_WIP_Paper", False)
    End Sub

    ''' <summary>
    ''' Also fires for cmbType, so either change turns the review button green to show the list is
    ''' stale until Review runs again.
    ''' </summary>
    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged, cmbType.SelectedIndexChanged

        writeReg("QEC_WIP_Loc", cmbLoc.Text)

        btnReviewNS.BackColor = Color.Lime
    End Sub

    Private Sub ckLabelPaper_CheckedChanged(sender As Object, e As EventArgs) Handles ckLabelPaper.CheckedChanged
        writeReg("QEC_WIP_Paper", ckLabelPaper.Checked)
    End Sub

    Private Sub btnReviewNS_Click(sender As Object, e As EventArgs) Handles btnReviewNS.Click, btnRefresh.Click
        Review()
    End Sub

    Private Sub Review()
        ' Without a category there is no filter to send, so nothing is fetched.
        If cmbType.Text = "" Then
            MsgBox("Select a single WIP category")
            Exit Sub
        End If

        prepNS(frmWIP_Main)
        pnlCreate.Visible = False
        btnReviewNS.BackColor = SystemColors.Control

        ' Only the first two characters of the category text are sent, so a category text such as
        ' "12 Frames" filters by "12".
        Dim filter As String = _Left(cmbType.Text, 2)
        AssyBalR = getAssemblyBalance(filter)
        ' The fetched records are narrowed to the chosen location and turned into the row, level
        ' and field string array.
        AssyBal = getAssemblyBalance(AssyBalR, cmbLoc.Text)

        loadLV2()
    End Sub

    Private Sub loadLV2()
        setLV_row_Height(lv1, 25)
        lv1.Items.Clear()
        myNsList.Clear()
        If AssyBal.Length = 0 Then Exit Sub

        For row = 0 To UBound(AssyBal, 1)
            For lvl = 0 To UBound(AssyBal, 2)
                ' Levels whose field 8 converts to True are left out of the list.
                If CBool(AssyBal(row, lvl, 8)) Then Continue For
                Dim LV As New ListViewItem
                ' Only level 0 shows part and description; deeper levels get a blank Text and a
                ' blank description so their numeric columns still line up.
                If lvl = 0 Then
                    LV.Text = AssyBal(row, lvl, 1)
                    LV.SubItems.Add(AssyBal(row, lvl, 2))
                Else
                    LV.SubItems.Add("")
                End If
                ' loadData reads id, part, description from this array in this order.
                LV.Tag = New String() {AssyBal(row, lvl, 0), AssyBal(row, lvl, 1), AssyBal(row, lvl, 2)}
                ' The location column shows only its first two characters.
                LV.SubItems.Add(_Left(AssyBal(row, lvl, 3), 2))
                LV.SubItems.Add(AssyBal(row, lvl, 4))
                LV.SubItems.Add(AssyBal(row, lvl, 5))
                LV.SubItems.Add(AssyBal(row, lvl, 6))
                LV.SubItems.Add(AssyBal(row, lvl, 7))
                myNsList.Add(LV)
            Next
        Next
        applyFilter(txtFilter.Text)
        colorformat()

    End Sub
    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        applyFilter(txtFilter.Text)
        colorformat()
        pnlCreate.Visible = False
    End Sub
    Private Sub applyFilter(value As String)
        Dim tempList As New List(Of ListViewItem)
        For Each LV As ListViewItem In myNsList
            ' Matches the trimmed filter against part or description, ignoring case; an empty
            ' filter keeps every row, while any other filter hides child levels because their part
            ' and description are blank.
            If LV.SubItems(0).Text.ToLower.Contains(value.ToLower.Trim) Or LV.SubItems(1).Text.ToLower.Contains(value.ToLower.Trim) Then
                tempList.Add(LV)
            End If
        Next
        lv1.Items.Clear()
        lv1.Items.AddRange(tempList.ToArray)
    End Sub

    Private Sub colorformat()
        For Each LV As ListViewItem In lv1.Items
            If flagRed(LV) Then
                LV.SubItems(col.ro).ForeColor = Color.Red
            Else
                LV.SubItems(col.ro).ForeColor = Color.Black
            End If
            ' Needed so the subitem ForeColor set above is drawn instead of the item's style.
            LV.UseItemStyleForSubItems = False
        Next
    End Sub

    Private Function flagRed(ByVal mItem As ListViewItem) As Integer
        Dim oh As Single = dbl(mItem.SubItems(col.oh).Text)
        Dim bo As Single = dbl(mItem.SubItems(col.bo).Text)
        Dim oo As Single = dbl(mItem.SubItems(col.oo).Text)
        Dim ro As Single = dbl(mItem.SubItems(col.ro).Text)
        ' Returns -1 when reorder exceeds what is available; with oh 10, bo 4 and oo 2 the limit
        ' is 8, so a reorder of 9 is flagged red.
        If ro > oh - bo + oo Then
            Return -1
        Else
            Return 0

        End If

    End Function

    Private Sub setLV_row_Height(ByRef lv As ListView, ByVal ht As Integer)
        Dim img As New ImageList
        ' A one-pixel-wide image list makes each row ht pixels tall, since ListView has no
        ' row-height property.
        img.ImageSize = New Drawing.Size(1, ht)
        lv.SmallImageList = img
    End Sub

    Private Sub LV2_MouseDown(sender As Object, e As MouseEventArgs) Handles lv1.MouseDown
        'show popup if right click
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The cell is recorded before the menu opens so its items act on the right-clicked
            ' cell.
            hit = lv1.HitTest(e.Location)
            popup.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    Private Sub LV2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            hit = lv1.HitTest(e.Location)
            loadData()
        End If
    End Sub

    Private Sub mnuCreateWO_Click(sender As Object, e As EventArgs) Handles mnuCreateWO.Click
        loadData()
    End Sub

    Private Sub loadData()
        ' A click on empty space gives no subitem, so the panel is not opened.
        If hit.SubItem Is Nothing Then Exit Sub

        Dim mData() As String = CType(hit.Item.Tag, String())
        'load headers
        lblNSID.Text = mData(0)
        lblPart.Text = mData(1)
        lblDesc.Text = mData(2)
        lblLoc.Text = hit.Item.SubItems(2).Text
        lblOH.Text = hit.Item.SubItems(3).Text
        lblBO.Text = hit.Item.SubItems(4).Text
        lblOO.Text = hit.Item.SubItems(5).Text
        lblRO.Text = hit.Item.SubItems(6).Text

        pnlCreate.Visible = True
        txtQty.Focus()
        ' Not -1 is 0, so -1 disables the list and filter controls and 0 enables them again.
        lockForm(-1)

    End Sub

    Private Sub lockForm(lock As Integer)
        cmbLoc.Enabled = CBool(Not lock)
        cmbType.Enabled = CBool(Not lock)
        btnReviewNS.Enabled = CBool(Not lock)
        txtFilter.Enabled = CBool(Not lock)
        btnRefresh.Enabled = CBool(Not lock)
        lv1.Enabled = CBool(Not lock)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Create()
    End Sub


    Private Sub Create()
        ' Quantities at or below zero are ignored without a message.
        If dbl(txtQty.Text) <= 0 Then
            Exit Sub
        End If
        If MsgBox(String.Format("Are you sure you want to Create a WO for {0}ea. of this item?", txtQty.Text), MsgBoxStyle.YesNo, String.Format("{0}", lblPart.Text)) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        prepNS(frmWIP_Main)
        Dim Rst As Integer = mNetSuite.CreateWIPWorkOrder(lblNSID.Text, lblPart.Text, txtQty.Text, lblLoc.Text, dt1.Text)
        ' A nonzero result counts as success: the panel closes and the list is fetched again; on 0
        ' the panel stays open and locked so the user can retry or cancel.
        If Rst <> 0 Then
            pnlCreate.Visible = False
            lockForm(0)
            Review()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        pnlCreate.Visible = False
        lockForm(0)

    End Sub

    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(pdfs.WipLabel)
    End Sub

    Private Function createPdf(pdf As pdfs) As String
        Dim pInfo As String() = CType(dbGetPartinfo(lblPart.Text), String())
        ' Field 7 of the part info picks the label colour.
        Dim labelSize As Integer = pInfo(7)
        '     vendor(0) & "|" & vendorkey(1) & "|" & vendorCaseSize(2) & "|" & leadDays(3) & "|" & desc(4) & "|" & notes(5) & "|" & active(6) & "|" & colorID(7)

        Dim mLabelColor As String = LabelColor(labelSize)
        ' The prompt appears only when the label-paper box is unchecked.
        If Not ckLabelPaper.Checked Then
            MsgBox(String.Format("Load {0} labels into the printer", mLabelColor), MsgBoxStyle.OkOnly, String.Format("{0} Labels", mLabelColor))

        End If

        Dim pdfName As String = ""
        If pdf = pdfs.WipLabel Then
            pdfName = mPdfCreate.WipLabel(lblPart.Text, lblDesc.Text, lblNSID.Text)
        End If


        ' Failures while opening the PDF are swallowed, and the name is still returned.
        Try
            openLink(pdfName)
        Catch ex As Exception

        End Try
        Return pdfName
    End Function
    Private Function LabelColor(color As Integer) As String
        ' Codes 3 and 9 give GRAY and 2 gives TAN; 1 and every other code give WHITE.
        If color = 1 Then
            LabelColor = "WHITE"
        ElseIf color = 2 Then
            LabelColor = "TAN"
        ElseIf color = 9 Then
            LabelColor = "GRAY"
        ElseIf color = 3 Then
            LabelColor = "GRAY" 'handled on locations form
        Else
            LabelColor = "WHITE"
        End If
    End Function


    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        ' Copies only when the last click landed on a cell with non-blank text.
        If hit.SubItem Is Nothing Then Exit Sub
        If hit.SubItem.Text.Trim = "" Then Exit Sub
        Clipboard.SetText(String.Format("{0}", hit.SubItem.Text.Trim))
    End Sub

End Class
