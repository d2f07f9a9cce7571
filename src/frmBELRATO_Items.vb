''' <summary>
''' Lists BELRATO glass items for one facility. Rows are built from belratoItems into LoadList, narrowed by
''' the combo filters, sorted, and only then copied into LV1.
''' </summary>
Public Class frmBELRATO_Items
    ''' <summary>
    ''' Stays False until frm_Shown runs, so loadData and applyFilters do nothing while frm_Load is
    ''' still filling in the combos and dates.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' Rows returned by belratoGetFindGlass, one per item. Column 0 is the item ID kept in each
    ''' row's Tag; 3 and 4 are the two numeric status codes; the rest feed the display columns.
    ''' </summary>
    Dim belratoItems(,) As String
    ''' <summary>
    ''' Preset date range handed in by the opening caller: -1 means the default window, 0 means
    ''' oldest open item to yesterday, and a positive value means a single day.
    ''' </summary>
    Dim range As Integer = -1
    Dim status As String = ""
    ''' <summary>
    ''' Master row list that is built in loadData, narrowed by applyFilters, ordered by sortColumn
    ''' and only then copied into LV1. Each filter replaces it with a subset, so rows hidden by one
    ''' filter stay gone until the next loadData.
    ''' </summary>
    Dim LoadList As New List(Of ListViewItem)
    ''' <summary>
    ''' Set on right-click in LV1_MouseDown so that mnuCopyCell knows which cell the popup menu was
    ''' opened on.
    ''' </summary>
    Dim hit As ListViewHitTestInfo

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, and the key press is suppressed
            ' so no control also acts on Enter.
            SelectNextControl(ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        frmLoaded = False
        If Dev Then Me.BackColor = DevColor

        ' Only users whose profile entry 25 is "1" keep the edit and status-changing menu items;
        ' everyone else keeps details, labels, notes and copy.
        If MyUser(25) = "1" Then

        Else
            mnuEdit.Enabled = False
            mnuProcessing.Enabled = False
            mnuComplete.Enabled = False
            mnuPutOnHold.Enabled = False
            mnuPutCancel.Enabled = False
            mnuReject.Enabled = False

        End If

        Try
            cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")

            loadusers()
            loadglass()

            cmbStatus.Text = "All"
            cmbBranch.Text = "All"
            cmbNORREVO.Text = "All"

            ' The sort column and direction are restored here; the catch below swallows any
            ' failure, leaving the defaults 0 and 1.
            lastCol = CInt(readReg("BELRATO_LASTCOL_ITEMS", 0))
            asc = CInt(readReg("BELRATO_ASC_ITEMS", 1))

        Catch ex As Exception

        End Try

        ' The shared range and status values are read once and reset straight away, so a later
        ' plain opening of the form falls back to the default date window.
        range = frmBELRATO_items_Range
        frmBELRATO_items_Range = -1
        status = frmBELRATO_items_Status
        frmBELRATO_items_Status = ""

        If range = 0 Then
            dtFrom.Value = qgtgetOldestOpen(cmbFacility.Text)
            dtTo.Value = calculateDaysBefore(1, Today, "")
        ElseIf range > 0 Then
            ' With range > 0 both pickers get the same day, offset range - 1 from today; for
            ' example, range 1 asks for offset 0.
            dtFrom.Value = calculateDaysAfter(range - 1, Today, "")
            dtTo.Value = calculateDaysAfter(range - 1, Today, "")
        Else
            ' Default window runs from 7 days before today to 7 days after today.
            dtFrom.Value = calculateDaysBefore(7, Today, "")
            dtTo.Value = calculateDaysAfter(7, Today, "")
        End If
        If status <> "" Then cmbStatus.Text = status

        ' Row height is set through a 1-pixel-wide image list (see setLV_row_Height).
        setLV_row_Height(LV1, 25)
    End Sub

    ''' <summary>
    ''' Sort state: lastCol is the LV1 column currently sorted; asc is 1 for ascending, and any
    ''' other value sorts descending.
    ''' </summary>
    Dim lastCol As Integer = 0
    Dim asc As Integer = 1

    Private Sub loadusers()
        ' If the lookup returns Nothing, the combo keeps its existing entries. Null entries are
        ' skipped, and "All" is always the first entry and the one selected.
        Dim arr() As String = belratoDistinctUsers(cmbFacility.Text)
        If arr Is Nothing Then Exit Sub
        cmbCreated.Items.Clear()
        cmbCreated.Items.Add("All")
        For x = 0 To UBound(arr)
            If arr(x) Is Nothing Then Continue For
            cmbCreated.Items.Add(arr(x))
        Next
        cmbCreated.Text = "All"
    End Sub
    Private Sub loadglass()
        Dim arr() As String = belratoDistinctGlass(cmbFacility.Text)
        If arr Is Nothing Then Exit Sub
        cmbGlass.Items.Clear()
        cmbGlass.Items.Add("All")
        For x = 0 To UBound(arr)
            If arr(x) Is Nothing Then Continue For
            cmbGlass.Items.Add(arr(x))
        Next
        cmbGlass.Text = "All"
    End Sub

    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Loading is allowed from this point on. A Lime submit button means the shown rows do not
        ' match the current filters. When the caller preset a range or status, data is loaded at
        ' once and the button is reset.
        frmLoaded = True
        btnSubmit.BackColor = Color.Lime
        If Not range = -1 Or status <> "" Then
            btnSubmit.BackColor = SystemColors.Control
            loadData()
        End If
    End Sub

    Private Sub me_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        writeReg("BELRATO_LASTCOL_ITEMS", CStr(lastCol))
        writeReg("BELRATO_ASC_2", CStr(asc))
    End Sub
    ''' <summary>
    ''' Changing any of these filter combos only marks the button Lime; nothing is reloaded until
    ''' submit is pressed.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStatus.SelectedIndexChanged, cmbBranch.SelectedIndexChanged, cmbNORREVO.SelectedIndexChanged, cmbGlass.SelectedIndexChanged, cmbCreated.SelectedIndexChanged
        If frmLoaded Then btnSubmit.BackColor = Color.Lime
    End Sub

    ''' <summary>
    ''' One handler serves the facility combo and three buttons and tells them apart by the sender's
    ''' name. A facility change also rebuilds the user and glass lists and saves the facility before
    ''' reloading.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged, btnSubmit.Click, btnRefresh.Click, btnFind.Click
        btnSubmit.BackColor = SystemColors.Control
        If sender.name = "cmbFacility" Then
            loadusers()
            loadglass()
            writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        End If
        loadData()
    End Sub
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles lblToday.DoubleClick
        btnSubmit.BackColor = SystemColors.Control
        ' Double-clicking the today label sets both pickers to today and reloads at once.
        dtFrom.Value = Today
        dtTo.Value = Today
        loadData()
    End Sub
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtFind.Text = ""
        ' Panel1 is re-enabled because loadData disables it while a find text is active; the list
        ' is emptied and the button marked Lime so the user resubmits.
        Panel1.Enabled = True
        cmbBranch.Text = "All"
        cmbGlass.Text = "All"
        cmbCreated.Text = "All"
        cmbNORREVO.Text = "All"
        btnSubmit.BackColor = Color.Lime
        LV1.Items.Clear()
    End Sub
    Private Sub loadData()
        If frmLoaded = False Then Exit Sub
        ' No query runs without a facility.
        If cmbFacility.Text = "" Then Exit Sub

        Try
            ' With no find text, the query uses the date range and status. The upper bound passed
            ' is the day after dtTo, and a status of "All" is sent as an empty string. With find
            ' text, only the facility and text are used, and Panel1 is locked so the ignored
            ' filters cannot be changed.
            If txtFind.Text = "" Then
                Dim f1 As String = dtFrom.Value
                Dim t2 As String = dtTo.Value.AddDays(1)
                Dim st As String = IIf(cmbStatus.Text = "All", "", belratoStatus_toInt(cmbStatus.Text))
                belratoItems = belratoGetFindGlass(cmbFacility.Text, f1, t2, st)
                Panel1.Enabled = True
            Else
                belratoItems = belratoGetFindGlass(cmbFacility.Text, txtFind.Text.Trim)
                Panel1.Enabled = False
            End If
        Catch ex As Exception
            ' On a query failure the message is shown and the list keeps its old rows.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' Forces a repaint so "LOADING" appears before the row building starts.
        Refresh()
        lblRows.Text = "Rows"
        Dim LvList As New List(Of ListViewItem)
        Dim shrtFmt As String = "MM/dd"

        ' Each row gets 18 cells in the same order as the Col enum: ordStatus(3), itmStatus(4),
        ' lastEvent(35), glassId(5), branch(2), glass(16), width(41 else 17), height(42 else 18),
        ' process(24), pol(28), sqft(26), note(12), dfinote(13), ord_dt(14), due_dt(15), rack(37),
        ' entered(32) and tid(40).
        For x = 0 To UBound(belratoItems)
            Dim X1 As New ListViewItem(belratoOrdStatus_ToString(belratoItems(x, 3)))
            X1.ForeColor = Color.Black
            ' Turning off the item style lets each cell keep its own colors, set below.
            X1.UseItemStyleForSubItems = False

            With X1
                ' Order status 0 is shown in lime and any other value in red.
                If CDbl(belratoItems(x, 3)) = 0 Then
                    .SubItems(0).ForeColor = Color.Lime
                Else
                    .SubItems(0).ForeColor = Color.Red
                End If

                ' The row ID lives in Tag and is used by every menu action, the scan log and the
                ' CSV export.
                .Tag = belratoItems(x, 0)
                .ToolTipText = .Tag
                .SubItems.Add(belratoStatus_ToString(belratoItems(x, 4)))
                If CDbl(belratoItems(x, 4)) = 0 Then
                    .SubItems(1).ForeColor = Color.OrangeRed
                ElseIf CDbl(belratoItems(x, 4)) = 1 Then
                    .SubItems(1).ForeColor = Color.Blue
                ElseIf CDbl(belratoItems(x, 4)) = 2 Then
                    .SubItems(1).ForeColor = Color.ForestGreen
                ElseIf CDbl(belratoItems(x, 4)) = 3 Then
                    .SubItems(1).ForeColor = Color.Lime
                Else
                    .SubItems(1).ForeColor = Color.Black
                End If
                .SubItems.Add(belratoItems(x, 35))
                If belratoItems(x, 35) = "Reject" Then
                    .SubItems(2).BackColor = Color.Red
                    .SubItems(2).ForeColor = Color.White
                End If
                .SubItems.Add(belratoItems(x, 5))
                .SubItems.Add(belratoItems(x, 2))
                .SubItems.Add(belratoItems(x, 16))

                ' Width and height prefer fields 41 and 42 and fall back to 17 and 18 when those
                ' are empty.
                If belratoItems(x, 41) <> "" Then
                    .SubItems.Add(Frac(belratoItems(x, 41)))
                Else
                    .SubItems.Add(Frac(belratoItems(x, 17)))
                End If
                If belratoItems(x, 42) <> "" Then
                    .SubItems.Add(Frac(belratoItems(x, 42)))
                Else
                    .SubItems.Add(Frac(belratoItems(x, 18)))
                End If

                .SubItems.Add(belratoItems(x, 24))
                .SubItems.Add(belratoItems(x, 28))
                .SubItems.Add(belratoItems(x, 26))
                .SubItems.Add(belratoItems(x, 12))
                .SubItems.Add(belratoItems(x, 13))
                ' Order and due dates are shown as MM/dd, which is why date sorting only holds
                ' within one year.
                .SubItems.Add(CDate_(belratoItems(x, 14), shrtFmt))
                .SubItems.Add(CDate_(belratoItems(x, 15), shrtFmt))
                'due date color
                If CDate(CDate_(belratoItems(x, 15), "M/d/yy")) < Today And belratoItems(x, 4) < 4 Then .SubItems(14).ForeColor = Color.Red
                .SubItems.Add(belratoItems(x, 37))
                .SubItems.Add(belratoItems(x, 32))
                .SubItems.Add(belratoItems(x, 40))
            End With
            LvList.Add(X1)

        Next
        ' LoadList is replaced in full on every load, so filters always start from the complete
        ' query result.
        LoadList.Clear()
        LoadList.AddRange(LvList)
        applyFilters()
        ' The saved column is re-applied without toggling, so a reload keeps the user's current
        ' direction.
        sortColumn(lastCol, False)
        Dim TSF_as0, TSF_pol As Double
        Dim dblCount As Integer
        ' The totals cover only the rows left after filtering. Process text has "1M" and "2M"
        ' removed before counting: "1M WJ" counts and "1M 2M" does not.
        For i = 0 To LV1.Items.Count - 1
            TSF_as0 += dbl(LV1.Items(i).SubItems(Col.sqft).Text)
            TSF_pol += dbl(LV1.Items(i).SubItems(Col.pol).Text)
            If LV1.Items(i).SubItems(Col.process).Text <> "" Then
                Dim WJ As String = LV1.Items(i).SubItems(Col.process).Text.Replace("1M", "").Replace("2M", "").Trim
                If WJ <> "" Then dblCount += 1
            End If

        Next
        ' Sums are rounded to whole numbers by CInt for display.
        lblSqFt.Text = CInt(TSF_as0)
        lblPol.Text = CInt(TSF_pol)
        lblWjet.Text = dblCount
        lblT.Text = LV1.Items.Count
        lblCount.Text = "LOADED"
        lblCSV.Enabled = True
    End Sub
    ''' <summary>
    ''' Positions of the cells in each LV1 row; loadData must add the cells in exactly this order.
    ''' </summary>
    Enum Col
        ordStatus
        itmStatus
        lastEvent
        glassId
        branch
        glass
        width
        height
        process
        pol
        sqft
        note
        dfinote
        ord_dt
        due_dt
        rack
        entered
        tid
    End Enum
    Private Sub applyFilters()
        If Not frmLoaded Then Exit Sub
        ' The filters run in sequence on LoadList, so a row must pass all four to stay.
        filterCombo(Col.glass, cmbGlass.Text)
        ' Only the first two characters of the branch choice are matched.
        filterCombo(Col.branch, _Left(cmbBranch.Text, 2))
        filterCombo(Col.entered, cmbCreated.Text)
        filterNORREVO(Col.dfinote, cmbNORREVO.Text)

    End Sub
    Private Sub filterCombo(ByVal idx As Integer, ByVal Value As String)
        ' "Al" and "A" are skipped too, so a shortened "All", such as the branch value passed
        ' through _Left, still means no filter.
        If Value = "All" Or Value = "Al" Or Value = "A" Then Exit Sub
        If Value Is Nothing Then Exit Sub
        Dim filtered As New List(Of ListViewItem)
        For Each X As ListViewItem In LoadList
            ' The match is by substring, so "AB" keeps "ABC". The value "N" also keeps rows whose
            ' cell is empty, besides any cell containing "N".
            If X.SubItems(idx).Text.Contains(Value.Trim) Or (X.SubItems(idx).Text = "" And Value = "N") Then
                filtered.Add(X)
            End If
        Next
        LoadList = filtered
    End Sub
    Private Sub filterNORREVO(ByVal idx As Integer, ByVal Value As String)
        ' Only "Yes" and "No" keep rows; any other value empties the list.
        If Value = "All" Then Exit Sub
        If Value Is Nothing Then Exit Sub
        Dim filtered As New List(Of ListViewItem)
        For Each X As ListViewItem In LoadList
            ' A note counts as NORREVO only when it contains "NORREVO" in capitals.
            If X.SubItems(idx).Text.Contains("NORREVO") And Value = "Yes" Then
                filtered.Add(X)
            ElseIf Not X.SubItems(idx).Text.Contains("NORREVO") And Value = "No" Then
                filtered.Add(X)
            End If
        Next
        LoadList = filtered
    End Sub
    Private Sub setLV_row_Height(ByRef lv As ListView, ByVal ht As Integer)
        Dim SmallImageList As New ImageList
        ' A ListView row is at least as tall as its small images, so a 1-by-ht image forces the
        ' row height to ht.
        SmallImageList.ImageSize = New Size(1, ht)
        lv.SmallImageList = SmallImageList
    End Sub
    Private Sub listView1_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles LV1.ColumnClick
        ' A header click toggles direction on the same column or starts ascending on a new one,
        ' and saves both values at once.
        sortColumn(e.Column, True)
        writeReg("BELRATO_LASTCOL_ITEMS", CStr(lastCol))
        writeReg("BELRATO_ASC_ITEMS", CStr(asc))
    End Sub
    Private Sub sortColumn(ByVal column As Integer, ByVal toggle As Boolean)
        Dim pUp As String = "^ "
        Dim pDn As String = "v "
        ' Any "^ " or "v " marker is removed from the old header before a new one is added, so
        ' markers never pile up.
        If lastCol = column Then
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(pUp, "").Replace(pDn, "")
            If toggle Then asc *= -1
        Else
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(pUp, "").Replace(pDn, "")
            If toggle Then asc = 1
        End If
        ' Ascending shows "v " and descending shows "^ ".
        If asc > 0 Then LV1.Columns(column).Text = pDn & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = pUp & LV1.Columns(column).Text

        ' This is a selection sort. Size, polish and SqFt compare by value, others as text; MM/dd
        ' dates sort correctly only within one year. A strict comparison keeps tied rows in their
        ' existing order.
        Dim num_items As Integer = LoadList.Count
        Dim items(0 To num_items - 1) As ListViewItem
        For i = 0 To num_items - 1
            ' LoadList shrinks by one each pass, so the scan covers only the rows not yet placed,
            ' and best_item starts at the first remaining row.
            Dim num_remaining As Integer = LoadList.Count
            Dim best_item As Integer = 0
            For j = 1 To num_remaining - 1
                If asc = 1 Then
                    If compareCells(column, LoadList(j).SubItems(column).Text, LoadList(best_item).SubItems(column).Text) < 0 Then best_item = j
                Else
                    If compareCells(column, LoadList(j).SubItems(column).Text, LoadList(best_item).SubItems(column).Text) > 0 Then best_item = j
                End If
            Next j
            items(i) = LoadList(best_item)
            ' Remove drops the exact ListViewItem instance, so rows that show the same text are
            ' not confused.
            LoadList.Remove(items(i))
        Next i
        LoadList.Clear()
        LoadList.AddRange(items)
        lastCol = column

        ' LV1 is filled only here, so every path that shows rows goes through sortColumn.
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
    End Sub
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        ' Width and height hold Frac text, so they are compared by Decm value; pol and sqft go to
        ' CompareCellValues; all other columns use String.CompareTo.
        If column = Col.width Or column = Col.height Then Return Decm(a).CompareTo(Decm(b))
        If column <> Col.pol AndAlso column <> Col.sqft Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, False)
    End Function
    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        Dim itemTag As String = LV1.SelectedItems(0).Tag
        ' Rows with an empty Tag have no scan log to open.
        If itemTag = "" Then Exit Sub

        frmBELRATOScanLog.belratoID = itemTag
        frmBELRATOScanLog.ShowDialog()
        frmBELRATOScanLog.Dispose()
    End Sub
    Private Sub LV1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV1.SelectedIndexChanged
        lblRows.Text = String.Format("{0} Rows Selected", LV1.SelectedItems.Count)
    End Sub

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            ' The popup opens for any right-click; the hit test result is kept for the copy
            ' action.
            Popup.Show(sender, e.Location)
        End If
    End Sub
    Private Sub mnuEdit_Click(sender As Object, e As EventArgs) Handles mnuEdit.Click
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        frmGlassDetail.thisItem = LV1.SelectedItems(0).Tag
        frmGlassDetail.ShowDialog()
        frmGlassDetail.Dispose()
    End Sub
    Private Sub mnuDetails_Click(sender As Object, e As EventArgs) Handles mnuDetails.Click
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        frmGlassDetail.thisItem = LV1.SelectedItems(0).Tag
        ' This is the same detail form as mnuEdit, but with viewOnly set.
        frmGlassDetail.viewOnly = True
        frmGlassDetail.ShowDialog()
        frmGlassDetail.Dispose()
    End Sub
    Private Sub mnuLabel_Click(sender As Object, e As EventArgs) Handles mnuLabel.Click
        Dim IDlist As New List(Of String)
        If LV1.SelectedItems.Count > 0 Then

            ' Each selected ID is logged as a reprint before one label file is created for the
            ' whole list; that file is opened only if a path comes back.
            For x = 0 To LV1.SelectedItems.Count - 1
                Dim ID As String = LV1.SelectedItems(x).Tag
                IDlist.Add(ID)

                Dim u As String = MyUser(3)
                logBELRATOScan(ID, "RePrint", u, "BELRATO Label", "")
            Next
        End If
        If IDlist.Count > 0 Then
            Dim pdfPath As String = Create_BELRATO_Labels(IDlist.ToArray())
            If pdfPath <> "" Then openLink(pdfPath)
        End If
    End Sub
    Private Sub mnuFinalLabel_Click(sender As Object, e As EventArgs) Handles mnuFinalLabel.Click
        If LV1.SelectedItems.Count > 0 Then

            For x = 0 To LV1.SelectedItems.Count - 1
                Dim ID As String = LV1.SelectedItems(x).Tag
                ' The glass ID must contain a "-" followed by a part with an optional "."; for
                ' example, "1234-5.2" gives createFinalLabel("1234", "5"). One label file is
                ' opened and logged per selected row.
                Dim gID As String = LV1.SelectedItems(x).SubItems(Col.glassId).Text
                Dim AR() As String = Split(gID, "-")
                Dim br() As String = Split(AR(1), ".")
                Dim file As String = createFinalLabel(AR(0), br(0))
                If file <> "" Then openLink(file)
                Dim u As String = MyUser(3)
                logBELRATOScan(ID, "Office Print", u, "Tempering Final Label", "")
            Next
        End If
    End Sub
    Private Sub mnuProcessing_Click(sender As Object, e As EventArgs) Handles mnuProcessing.Click
        If LV1.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to set Item to Processing", vbYesNo, "Processing") = vbYes Then
                For x = 0 To LV1.SelectedItems.Count - 1
                    Dim ID As String = LV1.SelectedItems(x).Tag
                    ' Cell 1 is the item status text. Items already in the target status are
                    ' skipped, so they get neither a status change nor a log entry.
                    Dim from As String = LV1.SelectedItems(x).SubItems(1).Text
                    If from <> "Processing" Then
                        ' Processing stores item status 3 and Complete stores 4, which is the
                        ' value the due-date coloring in loadData treats as done.
                        belratoSetStatus(ID, 3)
                        logBELRATOScan(ID, "Processing", String.Format("From {0}", from))
                    End If
                Next
            End If
        End If
        ' Reloads even when the prompt is declined or nothing is selected.
        loadData()
    End Sub
    Private Sub mnuComplete_Click(sender As Object, e As EventArgs) Handles mnuComplete.Click
        If LV1.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to set Item to Complete", vbYesNo, "Complete") = vbYes Then
                For x = 0 To LV1.SelectedItems.Count - 1
                    Dim ID As String = LV1.SelectedItems(x).Tag
                    Dim from As String = LV1.SelectedItems(x).SubItems(1).Text
                    If from <> "Complete" Then
                        belratoSetStatus(ID, 4)
                        logBELRATOScan(ID, "Complete", String.Format("From {0}", from))
                    End If
                Next
            End If
        End If
        loadData()
    End Sub
    Private Sub mnuHold_Click(sender As Object, e As EventArgs) Handles mnuPutOnHold.Click
        If LV1.SelectedItems.Count > 0 Then
            ' Only the first selected row is used. Its record's element 6 is the serial, and every
            ' item returned for that serial gets order status 1.
            Dim ID As String = LV1.SelectedItems(0).Tag
            Dim ar() As String = belratoGetGlassItem(ID)
            Dim barcode As String = ar(6)
            If MsgBox(String.Format("Are you sure you want to place all items for serial: {0} on HOLD", barcode), vbYesNo, "HOLD") = vbYes Then
                Dim glass(,) As String = belratoGetGlassItems(barcode)
                For x = 0 To UBound(glass)
                    Dim itemID As String = glass(x, 0)
                    belratoSetOrdStatus(itemID, 1)
                    logBELRATOScan(itemID, "HOLD", "From Proceed")
                Next
            End If
        End If
        loadData()
    End Sub
    Private Sub mnuPutCancel_Click(sender As Object, e As EventArgs) Handles mnuPutCancel.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim ID As String = LV1.SelectedItems(0).Tag
            Dim ar() As String = belratoGetGlassItem(ID)
            Dim barcode As String = ar(6)

            If MsgBox(String.Format("Are you sure you want to place all items for serial: {0} to CANCEL", barcode), vbYesNo, "CANCEL") = vbYes Then
                ' Cancel applies order status 2 to the items that belatoGetGlassItemsForCancel
                ' returns for the first selected row's serial.
                Dim glass(,) As String = belratoGetGlassItemsForCancel(barcode)
                For x = 0 To UBound(glass)
                    Dim itemID As String = glass(x, 0)
                    belratoSetOrdStatus(itemID, 2)
                    logBELRATOScan(itemID, "CANCEL", "From Proceed")
                Next
            End If
        End If
        loadData()
    End Sub
    Private Sub mnuNote_Click(sender As Object, e As EventArgs) Handles mnuNote.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim itemTag As String = LV1.SelectedItems(0).Tag
            Dim user As String = MyUser(3)
            Dim note As String = ""
            frmBELRATONote.ShowDialog()
            note = frmBELRATONote.note
            frmBELRATONote.Dispose()
            ' A note is logged only if the note form returns non-empty text; nothing is logged on
            ' cancel or on an empty note.
            If note <> "" Then logBELRATOScan(itemTag, "Note", user, note, "")
        End If
    End Sub
    Private Sub mnuReject_Click(sender As Object, e As EventArgs) Handles mnuReject.Click
        If LV1.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to Reject Item", vbYesNo, "Reject") = vbYes Then
                Dim user As String = MyUser(3)
                Dim itemTag As String = LV1.SelectedItems(0).Tag
                Dim reason As String = ""
                ' The reject form's reason is required. Without one, neither the log entry nor the
                ' status change happens, although the list still reloads.
                frmBELRATOReject.ShowDialog()
                reason = frmBELRATOReject.reason
                frmBELRATOReject.Dispose()
                If reason <> "" Then
                    logBELRATOScan(itemTag, "Reject", user, reason, "")
                    ' A reject keeps item status 3 and passes "Reject" with the user and reason,
                    ' which loadData shows in the last-event cell with red highlighting.
                    belratoSetStatus(itemTag, 3, "Reject", user, "", reason)
                End If
            End If
        End If

        loadData()
    End Sub
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem IsNot Nothing Then
            ' The copied cell text gets a trailing space.
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub

    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count > 0 Then
            Dim sheetName As String = "BELRATO Items Export"
            ' Header and data both start with the Tag ID ahead of the LV1 columns. Headers copy
            ' the column text as shown, including any sort marker.
            Dim header As String = "BELRATO ID,"
            For x = 0 To LV1.Columns.Count - 1
                header &= String.Format("{0}", LV1.Columns(x).Text)
                If x < LV1.Columns.Count - 1 Then header &= ","
            Next

            'build array
            Dim arr(,) As String
            ' Each row has one more slot than there are columns: slot 0 holds the Tag, and slot c
            ' holds cell c - 1.
            ReDim arr(LV1.Items.Count - 1, LV1.Columns.Count)
            For x = 0 To LV1.Items.Count - 1
                arr(x, 0) = LV1.Items(x).Tag
                For c = 1 To LV1.Columns.Count
                    arr(x, c) = LV1.Items(x).SubItems(c - 1).Text
                Next
            Next
            'write array
            writeCSV(sheetName, header, arr, True)
            ' Export stays disabled until the next loadData enables it.
            lblCSV.Enabled = False
        End If
    End Sub


End Class
