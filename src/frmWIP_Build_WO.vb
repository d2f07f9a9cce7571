''' <summary>
''' Lists open work-in-progress work orders for a chosen location and lets the user filter them,
''' build or close one, and print worksheets or labels. loadData fills myList with every row from
''' dbGetOpenWipWorkOrders, and lv1 then shows a filtered copy of it. A double-click or the
''' right-click menu stores the clicked cell in hit. loadBuild then copies that row into the panel
''' labels and the quantity fields, shows Panel1 and disables the list controls. Build or Cancel
''' reloads the list and enables the controls again.
''' </summary>
Public Class frmWIP_Build_WO

    ''' <summary>
    ''' Holds every row from the last load; each filter is rebuilt from this full set, so a new
    ''' filter text does not stack on the view already shown.
    ''' </summary>
    Private myList As New List(Of ListViewItem)

    ''' <summary>
    ''' Set on a right-click or double-click, and read later by loadBuild and mnuCopyCell, so the
    ''' menu items act on the cell under the pointer at the right-click.
    ''' </summary>
    Dim hit As ListViewHitTestInfo
    ''' <summary>
    ''' Captured by loadBuild; for example qty 10 and done 4 give qtyOutstanding 6, which Build and
    ''' txtQty_TextChanged compare against.
    ''' </summary>
    Dim qtyDone As Integer
    Dim qtyOutstanding As Integer

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, wrapping at the end; suppressing
            ' the key keeps it from reaching the control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmWIP_WorkOrders_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Restores the location and paper choice that the two change handlers below save on every
        ' change.
        cmbLoc.Text = readReg("QEC_WIP_Loc", "")
        ckLabelPaper.Checked = readReg("QEC_WIP_Paper", False)
    End Sub

    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        writeReg("QEC_WIP_Loc", cmbLoc.Text)
    End Sub

    Private Sub ckLabelPaper_CheckedChanged(sender As Object, e As EventArgs) Handles ckLabelPaper.CheckedChanged
        writeReg("QEC_WIP_Paper", ckLabelPaper.Checked)
    End Sub

    ''' <summary>
    ''' cmbLoc.SelectedIndexChanged is also handled by the handler above, so a location change both
    ''' saves the setting and reloads.
    ''' </summary>
    Private Sub frmWIP_WorkOrders_Shown(sender As Object, e As EventArgs) Handles Me.Shown, cmbLoc.SelectedIndexChanged, btnRefresh.Click, cmbType.SelectedIndexChanged, ckPipeline.CheckedChanged
        If ckPipeline.Checked Then
            ckPipeline.Text = "All Open Orders"
        End If
        If ckPipeline.Checked = False Then
            ckPipeline.Text = "Due Today or Before"
        End If
        loadData()
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        ' An empty filter reloads from the database, which reapplies the type prefix. Any other
        ' text filters myList directly, so the type prefix is not applied in that case.
        If txtFilter.Text = "" Then
            loadData()
        Else
            applyFilter(txtFilter.Text)
            colorformat()
            Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each result row has columns 0 to 7 in col enum order, plus column 8, which becomes the Tag.
    ''' The two filters each replace lv1 from the full myList, so when both are non-empty the text
    ''' filter decides what shows.
    ''' </summary>
    Private Sub loadData()
        Panel1.Visible = False

        ' Runs before each load so rows are at least 25 pixels tall.
        setLV_row_Height(lv1, 25)

        myList.Clear()

        Dim AllItems As String(,) = dbGetOpenWipWorkOrders(cmbLoc.Text, ckPipeline.Checked)
        ' UBound on a two-dimensional array gives the upper bound of the first dimension, so this
        ' walks every row.
        For i As Integer = 0 To UBound(AllItems)
            Dim lvItem As New ListViewItem(AllItems(i, 0))
            With lvItem
                .Tag = AllItems(i, 8)
                .SubItems.Add(AllItems(i, 1))
                .SubItems.Add(AllItems(i, 2))
                .SubItems.Add(AllItems(i, 3))
                .SubItems.Add(AllItems(i, 4))
                .SubItems.Add(AllItems(i, 5))
                .SubItems.Add(AllItems(i, 6))
                .SubItems.Add(AllItems(i, 7))
            End With
            myList.Add(lvItem)
        Next
        lv1.Items.Clear()

        lv1.Items.AddRange(myList.ToArray)

        applyFilter(typPrefix)
        applyFilter(txtFilter.Text)

        colorformat()
    End Sub


    Private Sub applyFilter(value As String)
        ' Blank or whitespace input leaves lv1 as it is, so an empty type or filter shows every
        ' loaded row.
        If value.Trim() = "" Then Exit Sub


        Dim filteredList As New List(Of ListViewItem)
        For Each col As ListViewItem In myList
            ' A case-insensitive substring match on either the Part or the Desc column keeps the
            ' row.
            If col.SubItems(0).Text.ToLower.Contains(value.ToLower.Trim) Or col.SubItems(1).Text.ToLower.Contains(value.ToLower.Trim) Then filteredList.Add(col)
        Next
        lv1.Items.Clear()
        lv1.Items.AddRange(filteredList.ToArray)

    End Sub

    ''' <summary>
    ''' Marks the due-date cell red for overdue rows and black otherwise. This must rerun after
    ''' every refill of lv1, because new items start unstyled.
    ''' </summary>
    Private Sub colorformat()
        For i As Integer = 0 To lv1.Items.Count - 1
            If flagRed(lv1.Items.Item(i)) Then
                lv1.Items.Item(i).SubItems(7).ForeColor = Color.Red
            Else
                lv1.Items.Item(i).SubItems(7).ForeColor = Color.Black
            End If

            ' Without this the sub-item ForeColor is ignored and the whole row uses the item's
            ' style.
            lv1.Items.Item(i).UseItemStyleForSubItems = False

        Next
    End Sub

    ''' <summary>
    ''' Indexes into each row's sub-items in load order. asyID is 8, which matches the array column
    ''' stored in Tag rather than a sub-item.
    ''' </summary>
    Public Enum col
        Part
        Desc
        loc
        woID
        woNm
        qty
        done
        due
        asyID
    End Enum

    Private Function flagRed(mItem As ListViewItem) As Integer
        ' Returns -1 (True) only when the due date is strictly before today, so items due today
        ' stay black; due text that CDate cannot parse raises an error.
        Return If(CDate(mItem.SubItems(col.due).Text) < Today, -1, 0)
    End Function
    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        ' A 1-pixel-wide image list of height ht forces the ListView to make each row that tall.
        Dim imgList As New ImageList
        imgList.ImageSize = New Size(1, ht)
        lv.SmallImageList = imgList
    End Sub

    Private Function typPrefix() As String
        ' The first two characters of the type selection serve both as a list filter and as the
        ' print prefix; a blank selection gives an empty prefix.
        Return _Left(cmbType.Text, 2)
    End Function

    Private Sub LV2_MouseDown(sender As Object, e As MouseEventArgs) Handles lv1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hit = lv1.HitTest(e.Location)
            popup.Show(sender, e.Location)
        End If
    End Sub
    Private Sub LV2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            hit = lv1.HitTest(e.Location)
            loadBuild()
        End If
    End Sub

    Private Sub mnuBuildWO_Click(sender As Object, e As EventArgs) Handles mnuBuildWO.Click
        loadBuild()
    End Sub

    Private Sub loadBuild()
        ' A click that misses every cell leaves SubItem as Nothing, so nothing is loaded.
        If hit.SubItem Is Nothing Then Exit Sub

        Dim item As Integer = hit.Item.Index()

        lblPart.Tag = hit.Item.Tag
        lblPart.Text = hit.Item.SubItems(col.Part).Text
        lblDesc.Text = hit.Item.SubItems(col.Desc).Text
        lblLoc.Text = hit.Item.SubItems(col.loc).Text
        lblWoName.Text = hit.Item.SubItems(col.woNm).Text
        lblWoId.Text = hit.Item.SubItems(col.woID).Text
        lblQty.Text = hit.Item.SubItems(col.qty).Text
        qtyDone = hit.Item.SubItems(col.done).Text
        ' Outstanding is qty minus done, for example 10 - 4 = 6, and it becomes the default build
        ' quantity.
        qtyOutstanding = dbl(hit.Item.SubItems(col.qty).Text) - hit.Item.SubItems(col.done).Text
        txtQty.Text = qtyOutstanding
        Me.Panel1.Visible = True

        ' -1 is True, so Not -1 = 0 disables these controls; lockForm(0) gives Not 0 = -1 and
        ' enables them.
        lockForm(-1)

    End Sub
    Private Sub lockForm(lock As Integer)
        cmbLoc.Enabled = Not lock
        cmbType.Enabled = Not lock
        txtFilter.Enabled = Not lock
        ckPipeline.Enabled = Not lock
        btnRefresh.Enabled = Not lock
        lv1.Enabled = Not lock
    End Sub

   


    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged

        ' Close is offered only for a partial build; with 6 outstanding, typing 4 enables it and
        ' typing 6 or 9 disables it.
        ckClose.Enabled = dbl(txtQty.Text) < qtyOutstanding


    End Sub

    Private Sub btnBuild_Click(sender As Object, e As EventArgs) Handles btnBuild.Click
        Build()
    End Sub
    Private Sub Build()
        'Qty compared to qtyOutstanding
        If dbl(txtQty.Text) <= 0 And ckClose.Checked = False Then Exit Sub
        ' Adds a second line to the confirmation text when closing was requested.
        Dim txtClose As String = IIf(ckClose.Checked, String.Format("{0}and Close Complete", vbCrLf), "")
        If MsgBox(String.Format("Are you sure you want to Build {0}ea. of this Work Order{1}?", txtQty.Text, txtClose), MsgBoxStyle.YesNo, String.Format("{0}", lblPart.Text)) = MsgBoxResult.Yes Then
            prepNS(frmWIP_Main)

            Dim loc = lblLoc.Text
            Dim itmName As String = lblPart.Text
            Dim woNsId As Integer = CInt(lblWoId.Text)
            Dim woId As String = lblWoName.Text
            Dim voriginalQty As Integer = dbl(lblQty.Text) 'pre build qty
            Dim vBuildQty As Integer = dbl(txtQty.Text)
            Dim vAdditional As Integer = 0
            Dim bdid As String = ""


            ' A positive quantity builds against the work order. A zero quantity with Close
            ' checked only closes it.
            If vBuildQty > 0 Then
                ' An overbuild is split in two. With 10 ordered, 4 done and 9 entered, 6 is built
                ' on the work order and the extra 3 through BuildAssembly, and the order closes at
                ' 10 + 3 = 13.
                If vBuildQty > qtyOutstanding Then
                    'take difference off Original Qty.
                    vAdditional = vBuildQty - qtyOutstanding
                    vBuildQty = qtyOutstanding
                End If

                Dim success As Integer = BuildWorkOrder(itmName, woNsId, woId, vBuildQty, bdid)
                If success Then
                    'build WO
                    dblogTransaction(500, itmName, "B", loc, loc, bdid, woId, voriginalQty, "W", 0, vBuildQty, "", "")
                    dbUpdateTransaction(woNsId, "", vBuildQty, "")
                End If

                If vAdditional > 0 Then
                    Dim success2 As Integer = BuildAssembly(itmName, lblPart.Tag, loc, vAdditional, bdid)
                    If success2 Then
                        Dim additionalWo = voriginalQty + vAdditional
                        dblogTransaction(500, itmName, "B", loc, loc, bdid, woId, voriginalQty, "W", 0, vAdditional, "", "")
                        dbCloseTransaction(woId, additionalWo)
                        dbUpdateTransaction(woNsId, "", vAdditional, String.Format("Was:{0}", voriginalQty))
                    End If
                Else

                    'close wo
                    If ckClose.Checked Then
                        Dim success2 As Integer = closeWorkOrder(itmName, woNsId, woId, bdid)
                        If success2 Then

                            ' Total finished is the earlier progress plus this build, for example
                            ' 4 + 2 = 6.
                            Dim totalFinishedQty As Integer = qtyDone + vBuildQty
                            dbCloseTransaction(woId, totalFinishedQty)

                            dbUpdateTransaction(woNsId, "", 0, String.Format("Was:{0}", voriginalQty))
                        End If
                    End If

                End If


            ElseIf vBuildQty = 0 And ckClose.Checked = True Then
                'close wo
                Dim success2 As Integer = closeWorkOrder(itmName, woNsId, woId, bdid)
                If success2 Then

                    ' vBuildQty is 0 here, so the closing total equals qtyDone.
                    Dim totalFinishedQty As Integer = qtyDone + vBuildQty
                    dbCloseTransaction(woId, totalFinishedQty)

                    dbUpdateTransaction(woNsId, "", 0, String.Format("Was:{0}", voriginalQty))
                End If
            End If
            ' Runs after any confirmed attempt, whether or not the calls reported success;
            ' loadData also hides Panel1.
            loadData()
            lockForm(0)
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Drops the pending build by reloading, which hides Panel1, then enables the controls
        ' again.
        loadData()
        lockForm(0)
    End Sub

#Region "Print WO Creator"

    ''' <summary>
    ''' A worksheet needs both a location and a type prefix, because collectData matches rows by
    ''' that prefix.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If cmbLoc.Text = "" Then
            MsgBox("Select a Location")
        ElseIf typPrefix = "" Then
            MsgBox("Select a single WIP category")
        Else

            collectData()

            Dim fileName As String = mPdfCreate.CreateWipWorkSheet(cmbLoc.Text, typPrefix, printItems)
            ' An empty file name is treated as an empty worksheet.
            If fileName <> "" Then
                openLink(fileName)
            Else
                MsgBox("Nothing to print")
            End If
        End If

    End Sub
    Dim printItems As List(Of String())
    ''' <summary>
    ''' Takes only the rows currently shown whose part text starts with the type prefix
    ''' (case-sensitive), so an active text filter also narrows what is printed.
    ''' </summary>
    Private Sub collectData()

        printItems = New List(Of String())

        For lc As Integer = 0 To lv1.Items.Count - 1

            If lv1.Items(lc).Text.StartsWith(typPrefix) Then
                printItems.Add(addData(lv1.Items(lc)))
            End If

        Next

    End Sub
    ''' <summary>
    ''' Builds the six worksheet fields; the last is the outstanding quantity, for example 10 - 4 =
    ''' 6.
    ''' </summary>
    Private Function addData(itm As ListViewItem) As String()
        Dim mFields(5) As String

        mFields(0) = itm.Tag 'asyId
        mFields(1) = itm.SubItems(col.Part).Text
        mFields(2) = itm.SubItems(col.Desc).Text
        mFields(3) = itm.SubItems(col.woID).Text 'wo
        mFields(4) = itm.SubItems(col.woNm).Text

        mFields(5) = dbl(itm.SubItems(col.qty).Text) - itm.SubItems(col.done).Text

        Return mFields
    End Function
#End Region

#Region "Label"
    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(mPdfCreate.pdfs.WipLabel)
    End Sub

    ''' <summary>
    ''' Works on the part last loaded into the panel. Field 7 of the part info picks the label
    ''' color, and the user is prompted to load that stock unless the label-paper box is checked.
    ''' Only WipLabel produces a file; any error from openLink is ignored.
    ''' </summary>
    Private Function createPdf(pdf As mPdfCreate.pdfs) As String
        Dim info As String() = dbGetPartinfo(lblPart.Text)
        Dim mColor As Integer = CInt(info(7))

        Dim label As String = LabelColor(mColor)
        If Not ckLabelPaper.Checked Then MsgBox(String.Format("Load {0} labels into the printer", label), MsgBoxStyle.OkOnly, String.Format("{0} Labels", label))

        Dim fileName As String = "" 'pdf
        If pdf = mPdfCreate.pdfs.WipLabel Then
            fileName = mPdfCreate.WipLabel(lblPart.Text, lblDesc.Text, lblPart.Tag)
        End If
        Try
            openLink(fileName)
        Catch ex As Exception
        End Try
        Return fileName

    End Function
#End Region

#Region "Label Tools"

    ''' <summary>
    ''' Codes 1 give WHITE, 2 TAN, 3 and 9 GRAY, and any other code falls back to WHITE.
    ''' </summary>
    Private Function LabelColor(color As Integer) As String
        If color = 1 Then

            Return "WHITE"

        ElseIf color = 2 Then


            Return "TAN"


        ElseIf color = 9 Then


            Return "GRAY"


        ElseIf color = 3 Then

            Return "GRAY"

        Else


            Return "WHITE"

        End If
    End Function

#End Region

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem Is Nothing Then Exit Sub

        Dim cellText As String = String.Format("{0}", hit.SubItem.Text.Trim)
        ' Clipboard.SetText throws on an empty string, so blank cells are skipped.
        If cellText = "" Then Exit Sub
        Clipboard.SetText(cellText)
    End Sub

End Class
