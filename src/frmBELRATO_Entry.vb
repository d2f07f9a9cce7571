' Shows glass rows for one facility in a list view and lets the user filter, sort, change status,
' move, delete, note, put on hold, cancel, print labels and export them. loadData is the hub. It
' fetches a 2-D string array for the chosen status and builds one ListViewItem per row into
' LoadList. applyFilters then narrows LoadList, sortColumn orders it, and colorEveryOther copies
' it into LV1. Every menu action reads the BELRATO ID from each row's Tag and the status text from
' the first cell, then calls loadData again. The combo settings, sort column and sort direction
' are kept in the registry between sessions. optList holds the export IDs for the session only.
Imports System.Windows.Forms.ListView
Imports System
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Directory

Public Class frmBELRATO_Entry

    Private frmLoaded As Boolean
    ''' <summary>
    ''' Shared reference to LV1, set in frm_Load, so other code can reach this form's list view.
    ''' </summary>
    Public Shared mLV As ListView

    ''' <summary>
    ''' Sub-item positions in each list row. The order must match both the column order in the
    ''' designer and the order in which loadData adds sub-items.
    ''' </summary>
    Enum Col
        status = 0
        branch = 1
        serial = 2
        item = 3
        qty = 4
        qtyitem = 5
        glassID = 6
        glass = 7
        shape = 8
        width = 9
        height = 10
        note = 11
        norrevoNote = 12
        process = 13
        edge = 14
        sqft = 15
        weight = 16
        currernt = 17
        ordered = 18
        due = 19
        enteredBy = 20
        entered = 21
        P1 = 22
    End Enum

    ''' <summary>
    ''' Lets Enter move focus to the next control, like Tab. Setting SuppressKeyPress stops the key
    ''' from also reaching the focused control.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Row-major result of the last fetch: first index is the row, second is the field number used
    ''' in loadData.
    ''' </summary>
    Private belratoItems(,) As String
    ''' <summary>
    ''' Restores the saved filter and sort settings. Change events raised while these are set reach
    ''' loadData, which returns early until frm_Shown sets frmLoaded, so the first fetch happens
    ''' only once, on Shown.
    ''' </summary>
    Private Sub frm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If Dev Then Me.BackColor = DevColor
        mLV = LV1
        Try
            cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")
            ' Facility must be set before the user and glass lists load, since both queries take
            ' the facility.
            SetMoveTo()
            loadusers()
            loadglass()
            cmbBranch.Text = "All"
            ckToday.Checked = CBool(readReg("BELRATO_TODAY", "FALSE"))
            cmbStatus.Text = readReg("BELRATO_STATUS", "All")
            cmbP1.Text = readReg("BELRATO_PRINTED", "All")
            ' lastCol and asc are restored here so the first loadData sorts the way the user last
            ' sorted.
            lastCol = CInt(readReg("BELRATO_LASTCOL_ENTRY", CStr(0)))
            asc = CInt(readReg("BELRATO_ASC_ENTRY", CStr(1)))
        Catch er As Exception
            MsgBox(er.Message)
        End Try
        ' Row height is forced to 25 pixels through an image list (see setLV_row_Height).
        setLV_row_Height(LV1, 25)
    End Sub

    ''' <summary>
    ''' Sets the Move menu text to name the other facility. mnuMove_Click reads the target facility
    ''' back from the last two characters of this text.
    ''' </summary>
    Private Sub SetMoveTo()
        If cmbFacility.Text = "PO" Then mnuMove.Text = "Move selected REVIEW items to NC"
        If cmbFacility.Text = "NC" Then mnuMove.Text = "Move selected REVIEW items to PO"
    End Sub
    ''' <summary>
    ''' Fills the created-by combo with "All" plus each non-null user from the query. If the query
    ''' returns Nothing, the old list and selection are left as they were.
    ''' </summary>
    Private Sub loadusers()
        ' load userList
        Dim uList() As String = belratoDistinctUsers(cmbFacility.Text)
        If uList Is Nothing Then Exit Sub
        Me.cmbCreated.Items.Clear()
        Me.cmbCreated.Items.Add("All")
        For idx As Integer = 0 To UBound(uList)
            If Not uList(idx) Is Nothing Then Me.cmbCreated.Items.Add(uList(idx))
        Next
        Me.cmbCreated.Text = "All"
    End Sub
    ''' <summary>
    ''' Same pattern as loadusers, for the glass filter combo.
    ''' </summary>
    Private Sub loadglass()
        ' load glass
        Dim gList() As String = belratoDistinctGlass(cmbFacility.Text)
        If gList Is Nothing Then Exit Sub
        cmbGlass.Items.Clear()
        cmbGlass.Items.Add("All")
        For idx As Integer = 0 To UBound(gList)
            If Not gList(idx) Is Nothing Then cmbGlass.Items.Add(gList(idx))
        Next
        cmbGlass.Text = "All"
    End Sub
    ''' <summary>
    ''' The first data load waits for Shown, so the form is visible and every combo is set before
    ''' the query runs.
    ''' </summary>
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLoaded = True
        Call loadData()
    End Sub
    ''' <summary>
    ''' Saves the current filter and sort settings so frm_Load can restore them next time.
    ''' </summary>
    Private Sub me_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        writeReg("QE_OUTPUT2_LOCT", Me.cmbFacility.Text)
        writeReg("BELRATO_TODAY", CStr(ckToday.Checked))
        writeReg("BELRATO_STATUS", cmbStatus.Text)
        writeReg("BELRATO_PRINTED", cmbP1.Text)
        writeReg("BELRATO_LASTCOL_ENTRY", CStr(lastCol))
        writeReg("BELRATO_ASC_ENTRY", CStr(asc))
    End Sub
    ''' <summary>
    ''' Normalises any date the user types to MM/dd, the same format as the due column, so the
    ''' Contains filter can match it. For example "3/7/2024" becomes "03/07". Unparseable text is
    ''' cleared, and an empty value matches every row.
    ''' </summary>
    Private Sub txtDue_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDue.Validating
        Try
            Dim d As String = CDate(txtDue.Text).ToString("MM/dd")
            txtDue.Text = d
        Catch er As Exception
            txtDue.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' One handler for every filter control and the refresh button, so any change reloads and
    ''' refilters the list.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles cmbFacility.SelectedIndexChanged, cmbBranch.SelectedIndexChanged, cmbStatus.SelectedIndexChanged, btnRefresh.Click, _
        cmbGlass.SelectedIndexChanged, cmbCreated.SelectedIndexChanged, cmbP1.SelectedIndexChanged, ckToday.CheckedChanged, txtDue.Validated
        ' The control is found by name through late binding on sender. A facility change also
        ' rebuilds the user and glass combos, because they are facility-specific.
        If sender.name = "cmbFacility" Then
            SetMoveTo()
            loadusers()
            loadglass()
            writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        End If
        Call loadData()
        If sender.name = "ckToday" Then writeReg("BELRATO_TODAY", CStr(ckToday.Checked))
        If sender.name = "cmbStatus" Then writeReg("BELRATO_STATUS", cmbStatus.Text)
    End Sub

    ''' <summary>
    ''' Passes every listed row, not only the selected ones, to the detail form, together with the
    ''' index of the first selected row. The detail form can then step through the whole visible
    ''' list. The row Tag must parse as an integer for CInt.
    ''' </summary>
    Private Sub LV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV1.DoubleClick
        If LV1.SelectedItems.Count > 0 Then
            Dim rList As New List(Of reviewItems)
            For idx As Integer = 0 To LV1.Items.Count - 1
                Dim r As New reviewItems(LV1.Items(idx).SubItems(Col.status).Text, _
                                LV1.Items(idx).SubItems(Col.serial).Text, _
                                CInt(LV1.Items(idx).SubItems(Col.item).Text), _
                                CInt(LV1.Items(idx).SubItems(Col.qtyitem).Text), _
                                CInt(LV1.Items(idx).Tag))
                rList.Add(r)
            Next
            frmGlassDetail.ListIndex = LV1.SelectedItems(0).Index
            frmGlassDetail.reviewList = rList
            ' The form is shown modally and disposed, then the list is reloaded to pick up any
            ' edits made in the detail form.
            frmGlassDetail.ShowDialog()
            frmGlassDetail.Dispose()
            Call loadData()
        End If
    End Sub

    ''' <summary>
    ''' Reads the add dialog's fields after it closes. Serial, item and quantity must all be
    ''' non-empty and non-zero, or nothing is added.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' add specific item
        frmAdd_BELRATO.ShowDialog()
        Dim serial As String = frmAdd_BELRATO.txtSerial.Text
        Dim item As Integer = CInt(dbl(frmAdd_BELRATO.txtItem.Text))
        Dim qty As Integer = CInt(dbl(frmAdd_BELRATO.txtQty.Text))
        If serial <> "" And (item <> 0) And (qty <> 0) Then
            ' pd is the configuration row for the serial. Field 2 must equal 4 and field 66 must
            ' equal the current facility, otherwise a message is shown and nothing is added.
            Dim pd() As String = dbConfig(serial)
            If CDbl(pd(2)) <> 4 Then
                MsgBox("Serial number not in Ordered Status")
            ElseIf pd(66) <> cmbFacility.Text Then
                MsgBox("Serial number not for this Facility")
            Else
                Dim DueDate As String = calculateDaysBefore(1, pd(49), "")  ' 1 day before Us order yyMMDD
                Dim gl() As String = dbGlsItem(CInt(serial), item)
                Dim ordered As String = pd(14)
                ' One BELRATO row is added per unit, numbered 1 to qty.
                For idx As Integer = 1 To qty
                    belratoAdd_fromGlass(gl, item, idx, DueDate, ordered)
                Next
            End If
        End If
        frmAdd_BELRATO.Dispose()
        Call loadData()
    End Sub

    ''' <summary>
    ''' IDs chosen for export during this session. It is not saved to the registry and starts empty
    ''' each time the form opens.
    ''' </summary>
    Private optList As New List(Of String)
    Private Function inOptList(ByVal val As String) As Boolean
        Return optList.Contains(val)
    End Function
    ''' <summary>
    ''' Rebuilds the whole list. It fetches rows for the chosen status, builds the items, filters,
    ''' sorts, fills LV1, then updates the counters and the export check. A fetch error is shown and
    ''' leaves LV1 unchanged.
    ''' </summary>
    Private Sub loadData()
        If Not frmLoaded Then Exit Sub
        If cmbFacility.Text = "" Then Exit Sub

        Try
            ' Any status other than REVIEW, Ordered or Queued (such as "All") falls back to the
            ' open-glass query.
            If cmbStatus.Text = "REVIEW" Then
                belratoItems = belratoGetReviewGlass(cmbFacility.Text)
            ElseIf cmbStatus.Text = "Ordered" Then
                belratoItems = belratoGetOrderedGlass(cmbFacility.Text)
            ElseIf cmbStatus.Text = "Queued" Then
                belratoItems = belratoGetQueuedGlass(cmbFacility.Text)
            Else
                belratoItems = belratoGetOpenGlass(cmbFacility.Text)
            End If
        Catch er As Exception
            MsgBox(er.Message)
            Exit Sub
        End Try
    
        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' Refresh repaints now so "LOADING" is visible while the rows are built.
        Refresh()
        lblRows.Text = "Rows"
        Dim itemList As New List(Of ListViewItem)
        Dim dueDateFmt As String = "MM/dd"
        ' UBound takes the first dimension, which is the row count minus one.
        For idx As Integer = 0 To UBound(belratoItems)
            ' Field 4 is the numeric status. It is shown as text in the first column and also
            ' chooses the row colour. A status of 1 is purple if the ID is already in the export
            ' list, royal blue otherwise. Status 0 is orange-red, 2 is forest green, and any other
            ' value is black.
            Dim lvRow As New ListViewItem(belratoStatus_ToString(CInt(belratoItems(idx, 4))))
            If CDbl(belratoItems(idx, 4)) = 0 Then
                lvRow.ForeColor = Color.OrangeRed
            ElseIf CDbl(belratoItems(idx, 4)) = 1 And inOptList(belratoItems(idx, 0)) Then
                lvRow.ForeColor = Color.Purple
            ElseIf CDbl(belratoItems(idx, 4)) = 1 Then
                lvRow.ForeColor = Color.RoyalBlue
            ElseIf CDbl(belratoItems(idx, 4)) = 2 Then
                lvRow.ForeColor = Color.ForestGreen
            Else
                lvRow.ForeColor = Color.Black
            End If
            With lvRow
                ' The BELRATO ID in field 0 is the key used by every menu action, by the export list
                ' and by the CSV export.
                .Tag = belratoItems(idx, 0)
                .ToolTipText = CStr(.Tag)
                .SubItems.Add(belratoItems(idx, 2))
                .SubItems.Add(belratoItems(idx, 6))
                .SubItems.Add(belratoItems(idx, 8))
                .SubItems.Add(belratoItems(idx, 9))
                .SubItems.Add(belratoItems(idx, 10))
                .SubItems.Add(belratoItems(idx, 5))
                .SubItems.Add(belratoItems(idx, 16))
                .SubItems.Add(belratoItems(idx, 23))
                ' Field 41 overrides field 17 for width when it is non-empty, and field 42
                ' overrides field 18 for height. Both are shown through Frac.
                If belratoItems(idx, 41) <> "" Then
                    .SubItems.Add(Frac(belratoItems(idx, 41)))
                Else
                    .SubItems.Add(Frac(belratoItems(idx, 17)))
                End If
                If belratoItems(idx, 42) <> "" Then
                    .SubItems.Add(Frac(belratoItems(idx, 42)))
                Else
                    .SubItems.Add(Frac(belratoItems(idx, 18)))
                End If
                .SubItems.Add(belratoItems(idx, 12))
                .SubItems.Add(belratoItems(idx, 13))
                .SubItems.Add(belratoItems(idx, 24))
                .SubItems.Add(belratoItems(idx, 25))
                .SubItems.Add(belratoItems(idx, 26))
                .SubItems.Add(belratoItems(idx, 27))
                .SubItems.Add(belratoItems(idx, 35))
                ' Fields 14 and 15 are formatted MM/dd. This is the same format that txtDue is
                ' normalised to for the due filter.
                .SubItems.Add(CDate_(belratoItems(idx, 14), dueDateFmt))
                .SubItems.Add(CDate_(belratoItems(idx, 15), dueDateFmt))
                .SubItems.Add(belratoItems(idx, 32))
                .SubItems.Add(belratoItems(idx, 33))
                ' Only the character after the leading pad is kept as the printed code (see
                ' readPrint).
                Dim p1q() As String = readPrint(belratoItems(idx, 39))
                .SubItems.Add(p1q(1))
            End With
            itemList.Add(lvRow)
        Next
        ' LoadList is rebuilt from scratch each time, because every filter replaces it with a
        ' narrower list.
        LoadList.Clear()
        LoadList.AddRange(itemList)
        applyFilters()
        sortColumn(lastCol, False)
        colorEveryOther()
        ' set counts
        Dim rCount As Integer = Nothing
        Dim oCount As Integer = Nothing
        Dim qCount As Integer = Nothing
        Dim tCount As Integer = Nothing
        For ix As Integer = 0 To LV1.Items.Count - 1
            If belratoStatus_toInt(LV1.Items(ix).SubItems(Col.status).Text) = BELRATOStatus.Review Then rCount += 1
            If belratoStatus_toInt(LV1.Items(ix).SubItems(Col.status).Text) = BELRATOStatus.Ordered Then oCount += 1
            If belratoStatus_toInt(LV1.Items(ix).SubItems(Col.status).Text) = BELRATOStatus.Queued Then qCount += 1
            tCount += 1
        Next
        lblT.Text = CStr(tCount)
        lblR.Text = CStr(rCount)
        lblO.Text = CStr(oCount)
        lblQ.Text = CStr(qCount)
        ' Shows the size of the export list, which may include IDs that are hidden by the current
        ' filters.
        lblL.Text = CStr(optList.Count)
        lblCount.Text = "LOADED"
        ValidateExport()
    End Sub
    ''' <summary>
    ''' Pads the printed value and splits it into single characters. Index 1 is always the first
    ''' real character: "" gives " N" so index 1 is "N", "2" gives " 2 " so index 1 is "2", and "12"
    ''' gives index 1 "1". Any later characters are dropped by the caller.
    ''' </summary>
    Private Function readPrint(ByVal val As String) As String()
        '0 or No    Not printed
        '1 or ?     Labels printed
        '2 or ?     Final Dry Erase printed
        '3 or ?     Final Shipping printed
        '4 or ?     Office Final Label
        If val = "" Then
            val = " N"
        Else
            val = " " & val & " "
        End If
        Dim P1(Len(val) - 1) As String
        For ix As Integer = 0 To Len(val) - 1
            P1(ix) = val.Substring(ix, 1)
        Next
        Return P1
    End Function
    ''' <summary>
    ''' Looks up each exported ID and compares glass field 16 with that of the first ID. The label
    ''' names the first mismatch and stays blank when all match or the list is empty. This makes one
    ''' lookup per export ID on every reload.
    ''' </summary>
    Private Sub ValidateExport()
        ' make sure all glass are the same for frmBELRATO_Opt
        lblSame.Text = ""
        Dim gl As String = ""
        For ix As Integer = 0 To optList.Count - 1
            Dim glass() As String = belratoGetGlassItem(optList(ix))
            If gl = "" Then
                gl = glass(16)
            ElseIf glass(16) <> gl Then
                lblSame.Text = String.Format("Glass {0} is not the same as the first, {1}", glass(16), gl)
                Exit For
            End If
        Next
    End Sub

    ' manage ListView
    Dim LoadList As New List(Of ListViewItem)
    ''' <summary>
    ''' Each filter narrows LoadList in turn, so all filters combine with AND. The ckToday filter
    ''' looks for today's date in M/d/yyyy form inside the entered cell.
    ''' </summary>
    Private Sub applyFilters()
        If frmLoaded Then
            filterCheckBox(Col.entered, ckToday.Checked, Today.ToString("M/d/yyyy"))
            filterCombo(Col.glass, cmbGlass.Text)
            ' The branch and P1 combos are cut to two characters and one character. This is why
            ' filterCombo also treats "Al" and "A" as "All".
            filterCombo(Col.branch, CStr(_Left(cmbBranch.Text, 2)))
            filterCombo(Col.enteredBy, cmbCreated.Text)
            filterCombo(Col.P1, CStr(_Left(cmbP1.Text, 1)))
            filterCombo(Col.due, txtDue.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keeps rows whose cell contains the trimmed value, so a value can match part of a longer
    ''' cell. The value "N" also keeps rows with an empty cell. An empty value matches every row.
    ''' </summary>
    Private Sub filterCombo(ByVal idx As Integer, ByVal Value As String)
        If Value = "All" Or Value = "Al" Or Value = "A" Or Value Is Nothing Then Exit Sub
        Dim aList As New List(Of ListViewItem)
        For Each itm As ListViewItem In LoadList
            If itm.SubItems(idx).Text.Contains(Value.Trim) Or itm.SubItems(idx).Text = "" And Value = "N" Then aList.Add(itm)
        Next
        LoadList = aList
    End Sub
    ''' <summary>
    ''' Does nothing when the box is unchecked. Otherwise it keeps rows whose cell contains the
    ''' value.
    ''' </summary>
    Private Sub filterCheckBox(ByVal idx As Integer, ByVal filter As Boolean, ByVal Value As String)
        If Not filter Then Exit Sub
        Dim aList As New List(Of ListViewItem)
        For Each itm As ListViewItem In LoadList
            If itm.SubItems(idx).Text.Contains(Value.Trim) Then aList.Add(itm)
        Next
        LoadList = aList
    End Sub
    ''' <summary>
    ''' A list view makes its rows at least as tall as its small images. A 1-pixel-wide image list
    ''' of height ht therefore sets the row height without showing an icon.
    ''' </summary>
    Private Sub setLV_row_Height(ByRef lv As ListView, ByVal ht As Integer)
        Dim imgResize = New ImageList()
        imgResize.ImageSize = New Size(1, ht)
        lv.SmallImageList = imgResize
    End Sub

    ''' <summary>
    ''' Replaces LV1's items with the filtered, sorted LoadList. Setting UseItemStyleForSubItems
    ''' makes each row's status colour apply to every cell.
    ''' </summary>
    Private Sub colorEveryOther()
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        For ix As Integer = 0 To LV1.Items.Count - 1
            LV1.Items(ix).UseItemStyleForSubItems = True
        Next
    End Sub
    ''' <summary>
    ''' A header click toggles or resets the direction, re-sorts only the rows already filtered, and
    ''' saves the column and direction at once.
    ''' </summary>
    Private Sub listView1_ColumnClick(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        ' Sort for the column that was clicked.
        sortColumn(e.Column, True)
        colorEveryOther()
        ' save for current user
        writeReg("BELRATO_LASTCOL_ENTRY", CStr(lastCol))
        writeReg("BELRATO_ASC_ENTRY", CStr(asc))
    End Sub
    ''' <summary>
    ''' lastCol is the sorted column index. asc is 1 for ascending and -1 for descending.
    ''' </summary>
    Private lastCol As Integer = 0
    Private asc As Integer = 1
    ''' <summary>
    ''' Moves the arrow marker and sorts LoadList in place with a selection sort. With toggle False
    ''' (as loadData calls it) the direction is kept, and the arrow is removed and re-added so
    ''' headers don't build up markers.
    ''' </summary>
    Private Sub sortColumn(ByVal column As Integer, ByVal toggle As Boolean)
        ' take the arrow out of the old column
        Dim arrowUP, arrowDown As String
        arrowUP = "^ " : arrowDown = "v "
        If lastCol = column Then
            ' User clicked on the previous column 
            ' Change the sort order.
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(arrowUP, "").Replace(arrowDown, "")
            ' Clicking the same column again flips 1 to -1 or back. A new column always starts
            ' ascending.
            If toggle Then asc *= -1
        Else
            ' User clicked on a new column.
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(arrowUP, "").Replace(arrowDown, "")
            If toggle Then asc = 1
        End If
        If asc > 0 Then LV1.Columns(column).Text = arrowDown & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = arrowUP & LV1.Columns(column).Text

        Dim numItems As Integer = LoadList.Count
        Dim itmArray(numItems - 1) As ListViewItem

        ' Loop through and compare each item in the ListView
        For i As Integer = 0 To numItems - 1
            Dim j As Integer = LoadList.Count
            Dim currentMin As Integer = 0
            For k As Integer = 1 To j - 1
                If asc = 1 Then
                    ' Number and entered-date columns compare by value, others as text. MM/dd
                    ' dates sort correctly only within one year. Ties keep the earliest row, so
                    ' equal rows stay in order.
                    If compareCells(column, LoadList.Item(k).SubItems(column).Text, LoadList.Item(currentMin).SubItems(column).Text) < 0 Then currentMin = k
                Else
                    If compareCells(column, LoadList.Item(k).SubItems(column).Text, LoadList.Item(currentMin).SubItems(column).Text) > 0 Then currentMin = k
                End If
            Next
            itmArray(i) = LoadList.Item(currentMin)
            'Remove the item from the original list.
            LoadList.Remove(itmArray(i))
        Next 'End of selection sort.
        LoadList.Clear()
        LoadList.AddRange(itmArray)
        lastCol = column
    End Sub
    ''' <summary>
    ''' Width and height compare as decimals through Decm, since they are shown as fractions.
    ''' Serial, item, the two quantity columns, sqft, weight and entered use CompareCellValues, with
    ''' entered flagged as a date. Every other column, including due, compares as plain text.
    ''' </summary>
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        Dim isDate As Boolean = column = Col.entered
        If column = Col.width Or column = Col.height Then Return Decm(a).CompareTo(Decm(b))
        If Not (isDate Or column = Col.serial Or column = Col.item Or column = Col.qty Or column = Col.qtyitem Or column = Col.sqft Or column = Col.weight) Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, isDate)
    End Function
    Private Sub LV1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV1.SelectedIndexChanged
        lblRows.Text = String.Format("{0} Rows Selected", LV1.SelectedItems.Count)
    End Sub
    ''' <summary>
    ''' Hit-test result from the last right-click, used by Copy Cell.
    ''' </summary>
    Private hit As ListViewHitTestInfo
    ''' <summary>
    ''' Records which cell was right-clicked before showing the context menu at the pointer.
    ''' </summary>
    Private Sub LV1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub
    ''' <summary>
    ''' Adds every visible Ordered row to the export list, skipping IDs already in it. The reload
    ''' then turns them purple and updates the count.
    ''' </summary>
    Private Sub mnuOptOrderd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptOrderd.Click
        If LV1.Items.Count > 0 Then
            For idx As Integer = 0 To LV1.Items.Count - 1
                If LV1.Items(idx).SubItems(Col.status).Text = "Ordered" And Not inOptList(LV1.Items(idx).Tag) Then
                    optList.Add(LV1.Items(idx).Tag)
                End If
            Next
        End If
        Call loadData()
    End Sub
    ''' <summary>
    ''' Adds only selected Ordered rows. Rows with any other status are counted for the message,
    ''' while Ordered rows already in the list are skipped silently.
    ''' </summary>
    Private Sub mnuOptSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptSelected.Click
        Dim notOrder As Integer = 0
        If LV1.SelectedItems.Count > 0 Then
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                If LV1.SelectedItems(idx).SubItems(Col.status).Text = "Ordered" And Not inOptList(LV1.SelectedItems(idx).Tag) Then
                    optList.Add(LV1.SelectedItems(idx).Tag)
                ElseIf LV1.SelectedItems(idx).SubItems(Col.status).Text <> "Ordered" Then
                    notOrder += 1
                End If
            Next
        End If
        If notOrder > 0 Then MsgBox("Only Ordered items have been added to Export list")
        Call loadData()
    End Sub
    ''' <summary>
    ''' Removes the first matching entry for each selected ID. Selected IDs that aren't in the list
    ''' are ignored.
    ''' </summary>
    Private Sub mnuOptRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptRemove.Click
        If LV1.SelectedItems.Count > 0 Then
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                For idx2 As Integer = 0 To optList.Count - 1
                    If LV1.SelectedItems(idx).Tag = optList(idx2) Then
                        optList.RemoveAt(idx2)
                        Exit For
                    End If
                Next
            Next
        End If
        Call loadData()
    End Sub
    ''' <summary>
    ''' The export form gets this list and may change or replace it. Whatever it holds after closing
    ''' becomes the session list.
    ''' </summary>
    Private Sub mnuViewOpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewOpt.Click, btnViewExport.Click
        ' open a form to display the export list
        frmBELRATO_OPT.optList = optList
        frmBELRATO_OPT.ShowDialog()
        optList = frmBELRATO_OPT.optList
        Call loadData()
    End Sub
    Private Sub ClearExportListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmpty.Click
        optList.Clear()
        Call loadData()
    End Sub
    ''' <summary>
    ''' Moves only selected REVIEW rows, to the facility named at the end of the menu text. For
    ''' example, "…to NC" gives "NC". Each move is logged before it is made.
    ''' </summary>
    Private Sub mnuMove_Click(sender As Object, e As EventArgs) Handles mnuMove.Click
        ' move all selected items from here to there.
        Dim notMove As Integer = 0

        If LV1.SelectedItems.Count <= 0 Then Exit Sub

        If MsgBox(String.Format("Are you sure you want to {0}", mnuMove.Text), MsgBoxStyle.YesNo, "MOVE") <> MsgBoxResult.Yes Then Exit Sub

        Dim moveTo As String = CStr(_Right(mnuMove.Text, 2))
        For idx As Integer = 0 To LV1.SelectedItems.Count - 1
            If LV1.SelectedItems(idx).SubItems(Col.status).Text = "REVIEW" Then
                logBELRATOScan(LV1.SelectedItems(idx).Tag, "Move", String.Format("to {0}", moveTo))
                belratoMoveGlass(LV1.SelectedItems(idx).Tag, moveTo)
            Else
                notMove += 1
            End If
        Next
        If notMove > 0 Then MsgBox(String.Format("Only REVIEW items have been Moved to {0}", moveTo))
        Call loadData()
    End Sub
    ''' <summary>
    ''' Deletes only selected REVIEW rows, logging each before the delete. The reload runs only when
    ''' something was selected.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        Dim notDelete As Integer = 0
        If LV1.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to Delete Selected items from BELRATO", MsgBoxStyle.YesNo, "DELETE") <> MsgBoxResult.Yes Then Exit Sub
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                If LV1.SelectedItems(idx).SubItems(Col.status).Text = "REVIEW" Then
                    logBELRATOScan(LV1.SelectedItems(idx).Tag, "DELETE", "From REVIEW")
                    belratoDeleteGlass(LV1.SelectedItems(idx).Tag)
                Else
                    notDelete += 1
                End If
            Next
            If notDelete > 0 Then MsgBox("Only REVIEW items have been Deleted")
            Call loadData()
        End If
    End Sub
    ''' <summary>
    ''' Changes selected Ordered rows to Queued and logs each change. Rows with any other status are
    ''' only counted for the message.
    ''' </summary>
    Private Sub mnuSetQueued_Click(sender As Object, e As EventArgs) Handles mnuSetQueued.Click
        Dim notOrdered As Integer = 0
        If LV1.SelectedItems.Count > 0 Then
            ' queue that item
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                If LV1.SelectedItems(idx).SubItems(Col.status).Text = "Ordered" Then
                    belratoSetStatus(LV1.SelectedItems(idx).Tag, BELRATOStatus.Queued)
                    logBELRATOScan(LV1.SelectedItems(idx).Tag, "Changed", "From Ordered")
                ElseIf LV1.SelectedItems(idx).SubItems(Col.status).Text <> "Ordered" Then
                    notOrdered += 1
                End If
            Next
        End If
        If notOrdered > 0 Then MsgBox("Only Ordered items have been Set to Queued")
        Call loadData()
    End Sub
    ''' <summary>
    ''' The reverse of mnuSetQueued: selected Queued rows go back to Ordered and each change is
    ''' logged.
    ''' </summary>
    Private Sub mnuSetOrdered_Click(sender As Object, e As EventArgs) Handles mnuSetOrdered.Click
        Dim notQueued As Integer = 0
        If LV1.SelectedItems.Count > 0 Then
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                If LV1.SelectedItems(idx).SubItems(Col.status).Text = "Queued" Then
                    belratoSetStatus(LV1.SelectedItems(idx).Tag, BELRATOStatus.Ordered)
                    logBELRATOScan(LV1.SelectedItems(idx).Tag, "Changed", "From Queued")
                ElseIf LV1.SelectedItems(idx).SubItems(Col.status).Text <> "Queued" Then
                    notQueued += 1
                End If
            Next
        End If
        If notQueued > 0 Then MsgBox("Only Queued items have been Set to Ordered")
        Call loadData()
    End Sub
    ''' <summary>
    ''' Selected Ordered rows go back to REVIEW. Unlike the other status changes, no scan-log entry
    ''' is written.
    ''' </summary>
    Private Sub mnuSetReview_Click(sender As Object, e As EventArgs) Handles mnuSetReview.Click
        Dim notOrdered As Integer = 0
        If LV1.SelectedItems.Count > 0 Then
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                If LV1.SelectedItems(idx).SubItems(Col.status).Text = "Ordered" Then
                    belratoSetStatus(LV1.SelectedItems(idx).Tag, BELRATOStatus.Review)
                ElseIf LV1.SelectedItems(idx).SubItems(Col.status).Text <> "Ordered" Then
                    notOrdered += 1
                End If
            Next
        End If
        If notOrdered > 0 Then MsgBox("Only Ordered items have been Set to REVIEW")
        Call loadData()
    End Sub
    ''' <summary>
    ''' Applies a note to the first selected row only. The user value at index 3 of MyUser is stored
    ''' with both the log entry and the note. An empty note from the dialog writes nothing, and the
    ''' list is not reloaded.
    ''' </summary>
    Private Sub mnuNote_Click(sender As Object, e As EventArgs) Handles mnuNote.Click
        If LV1.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        Dim tag As String = LV1.SelectedItems(0).Tag
        Dim entry As String = MyUser(3)
        Dim note As String = ""
        frmBELRATONote.ShowDialog()
        note = frmBELRATONote.note
        frmBELRATONote.Dispose()
        If note <> "" Then
            logBELRATOScan(tag, "Note", entry, note, "")
            belratoSetStatus(tag, "Note", entry, "", note)
        End If
    End Sub
    ''' <summary>
    ''' Uses the serial of the first selected row and puts every listed row with that serial on
    ''' hold, selected or not. Rows hidden by the current filters are not affected.
    ''' </summary>
    Private Sub mnuHold_Click(sender As Object, e As EventArgs) Handles mnuPutOnHold.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(2).Text
            If MsgBox(String.Format("Are you sure you want to place all items for serial: {0} on HOLD", serial), MsgBoxStyle.YesNo, "HOLD") = MsgBoxResult.Yes Then
                ' valid item then
                For ix As Integer = 0 To LV1.Items.Count - 1
                    If LV1.Items(ix).SubItems(2).Text = serial Then
                        Dim gid As String = LV1.Items(ix).Tag
                        belratoSetOrdStatus(gid, belratoOrdStatus.Hold)
                        logBELRATOScan(gid, "HOLD", "From Proceed")
                    End If
                Next
            End If
        End If
        Call loadData()
    End Sub
    ''' <summary>
    ''' Same as mnuHold_Click, but sets the cancel status.
    ''' </summary>
    Private Sub mnuPutCancel_Click(sender As Object, e As EventArgs) Handles mnuPutCancel.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(2).Text
            If MsgBox(String.Format("Are you sure you want to place all items for serial: {0} to CANCEL", serial), MsgBoxStyle.YesNo, "CANCEL") = MsgBoxResult.Yes Then
                ' valid item then
                For ix As Integer = 0 To LV1.Items.Count - 1
                    If LV1.Items(ix).SubItems(2).Text = serial Then
                        Dim gid As String = LV1.Items(ix).Tag
                        belratoSetOrdStatus(gid, belratoOrdStatus.Cancel)
                        logBELRATOScan(gid, "CANCEL", "From Proceed")
                    End If
                Next
            End If
        End If
        Call loadData()
    End Sub
    ''' <summary>
    ''' Takes every visible Ordered row. It sets its printed flag to "Y" and logs it, then builds
    ''' one label PDF for all of them and opens it. The P1 cell then shows "Y" after the reload.
    ''' </summary>
    Private Sub PrintLabelsForOrdered_Click(sender As Object, e As EventArgs) Handles PrintLabelsForOrdered.Click
        ' for all items Ordered
        ' print labels and set printed to "Y"
        Dim belratoList As New List(Of String)
        If LV1.Items.Count > 0 Then
            For idx As Integer = 0 To LV1.Items.Count - 1
                If LV1.Items(idx).SubItems(Col.status).Text = "Ordered" Then
                    Dim belratoID As String = LV1.Items(idx).Tag

                    belratoList.Add(belratoID)

                    ' set the printed flag to Y
                    dbConfigUpdatePrintedBELRATO(CLng(belratoID), "Y")

                    ' add to history
                    Dim uname As String = MyUser(3)
                    logBELRATOScan(belratoID, "Print", uname, "BELRATO Label", "")

                End If
            Next
        End If
        ' then print labels for selected items
        If belratoList.Count > 0 Then
            Dim pdfName As String = Create_BELRATO_Labels(belratoList.ToArray)
            If pdfName <> "" Then openLink(pdfName)
            Call loadData()
        End If
    End Sub
    ''' <summary>
    ''' Same steps as PrintLabelsForOrdered_Click, but for selected rows. Any status except REVIEW
    ''' qualifies.
    ''' </summary>
    Private Sub PrintLabelsForSelected_Click(sender As Object, e As EventArgs) Handles PrintLabelsForSelected.Click
        ' create labels for Ordered or Queued items
        Dim notPrint As Integer = 0
        Dim belratoList As New List(Of String)
        If LV1.SelectedItems.Count > 0 Then
            ' print labels for these items
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                If LV1.SelectedItems(idx).SubItems(Col.status).Text <> "REVIEW" Then
                    Dim belratoID As String = LV1.SelectedItems(idx).Tag
                    belratoList.Add(belratoID)

                    ' set the printed flag to Y
                    dbConfigUpdatePrintedBELRATO(CLng(belratoID), "Y")

                    ' add to history
                    Dim uname As String = MyUser(3)
                    logBELRATOScan(belratoID, "Print", uname, "BELRATO Label", "")

                ElseIf LV1.SelectedItems(idx).SubItems(Col.status).Text = "REVIEW" Then
                    notPrint += 1
                End If
            Next
        End If
        If notPrint > 0 Then MsgBox("Only Ordered or Queued items will be Printed")

        ' then print labels for selected items
        If belratoList.Count > 0 Then
            Dim pdfName As String = Create_BELRATO_Labels(belratoList.ToArray)
            If pdfName <> "" Then openLink(pdfName)
            Call loadData()
        End If
    End Sub
    ''' <summary>
    ''' Splits each selected glass ID on "-" and then ".". For example, "12345-3.1" gives "12345"
    ''' and item "3". It makes a final label for each, joins the file names with ";;", and combines
    ''' them into one PDF.
    ''' </summary>
    Private Sub mnuFinalLabel_Click(sender As Object, e As EventArgs) Handles mnuFinalLabel.Click
        ' create final labels for selected items
        Dim pdf As String = ""
        If LV1.SelectedItems.Count > 0 Then
            ' print labels for these items
            For idx As Integer = 0 To LV1.SelectedItems.Count - 1
                Dim belratoID As String = LV1.SelectedItems(idx).Tag
                Dim glassID As String = LV1.SelectedItems(idx).SubItems(6).Text
                Dim gid() As String = Split(glassID, "-")
                Dim itm() As String = Split(gid(1), ".")
                Dim finalPdf As String = createFinalLabel(gid(0), itm(0))
                pdf &= String.Format("{0};;", finalPdf)

                ' add to history
                Dim uname As String = MyUser(3)
                logBELRATOScan(belratoID, "Office Print", uname, "Tempering Final Label", "")

            Next
        End If
        Dim labels As String = combinePdfs(pdf, "", "Final Labels")
        If labels <> "" Then openLink(labels)
    End Sub
    ''' <summary>
    ''' Copies the right-clicked cell's text, with a trailing space, to the clipboard. It does
    ''' nothing if the click was not on a cell.
    ''' </summary>
    Private Sub mnuCopyCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyCell.Click
        If Not (hit.SubItem Is Nothing) Then
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If mDataSQL.ProgrammerMe Then MsgBox(hit.SubItem.Text)
        End If
    End Sub
    ''' <summary>
    ''' Writes the visible rows, in their current order and filtering, to a CSV file. Header texts
    ''' are copied as shown, so the sorted column keeps its arrow prefix.
    ''' </summary>
    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count <= 0 Then Exit Sub
        ' create a csv file for the currently loaded data.
        Dim fName As String = "BELRATO Entry Export"
        Dim header As String = "BELRATO ID,"
        For ix As Integer = 0 To LV1.Columns.Count - 1
            header &= String.Format("{0}", LV1.Columns(ix).Text)
            If ix < LV1.Columns.Count - 1 Then header &= ","
        Next
        ' One extra column holds the BELRATO ID. Data column c takes sub-item c-1.
        Dim dat(LV1.Items.Count - 1, LV1.Columns.Count) As String
        For idx As Integer = 0 To LV1.Items.Count - 1
            dat(idx, 0) = LV1.Items(idx).Tag ' BELRATO ID
            For c As Integer = 1 To LV1.Columns.Count
                dat(idx, c) = LV1.Items(idx).SubItems(c - 1).Text
            Next
        Next
        writeCSV(fName, header, dat, True)
    End Sub

End Class
