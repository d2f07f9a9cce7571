Imports System.ComponentModel
''' <summary>
''' Hidden state shared by the handlers: frmLoaded gates reloads, LoadList holds the filtered and
''' sorted rows, and lastCol/asc hold the sort. The list control is filled only by sortColumn, so
''' every load ends with a sort.
''' </summary>
Public Class frmBELRATO_Events
    ''' <summary>
    ''' False while controls are being set in code, so the combo and date handlers do not start
    ''' loadDropdowns or loadData partway through.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' Raw result of belratoLoadEvents, one row per event, with columns addressed through the Col
    ''' enum.
    ''' </summary>
    Private belratoItems(,) As String
    Private dt1 As String
    Private dt2 As String
    Private sEvent As String
    ''' <summary>
    ''' Working copy of the rows. Filters narrow it in place and sortColumn reorders it before
    ''' copying it into LV1.
    ''' </summary>
    Private LoadList As New List(Of ListViewItem)

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, and the key press is suppressed so it
    ''' does not reach the focused control.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Keeps the ValueChanged and SelectedIndexChanged handlers quiet while the dates and
        ' combos below are assigned.
        frmLoaded = False
        If Dev Then Me.BackColor = mDataSQL.DevColor

        ' Values passed in through module-level variables are read once and then cleared, so the
        ' next opening of the form starts from today's dates and all events.
        dt1 = frmBELRATO_Events_dt1 : frmBELRATO_Events_dt1 = ""
        dt2 = frmBELRATO_Events_dt2 : frmBELRATO_Events_dt2 = ""
        sEvent = frmBELRATO_Events_sEvent : frmBELRATO_Events_sEvent = ""

        If dt1 <> "" Then
            dtFrom.Value = CDate_(dt1, "M/d/yy")
        Else
            dtFrom.Value = calculateDaysBefore(0, Today, "")
        End If
        If dt2 <> "" Then
            dtTo.Value = CDate_(dt2, "M/d/yy")
        Else
            dtTo.Value = calculateDaysAfter(0, Today, "")
        End If
        ' A failure anywhere in this block skips the remaining steps in it, including restoring
        ' the sort column and direction.
        Try
            cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")
            If sEvent <> "" Then
                cmbEvent.Text = sEvent
            Else
                cmbEvent.Text = "All"
            End If

            loadDropdowns()
            cmbRack.Text = "All"
            cmbCreated.Text = "All"
            cmbGlass.Text = "All"

            ' Sort column and direction saved at the last close or column click; asc is 1 or -1.
            lastCol = CInt(readReg("BELRATO_LASTCOL_EVENTS", 0))
            asc = CInt(readReg("BELRATO_ASC_EVENTS", 1))
        Catch ex As Exception
        End Try
        ' A small image list sets the row height, because a ListView sizes its rows to the height
        ' of its SmallImageList images.
        setLV_row_Height(LV1, 25)
        frmLoaded = True
    End Sub
    Private Sub loadDropdowns()
        ' Clearing and refilling the combos raises SelectedIndexChanged, so frmLoaded is lowered
        ' to stop the Lime highlight and any reload while the lists are rebuilt.
        frmLoaded = False
        Dim foo() As String
        foo = belratoDistinctLogUsers(cmbFacility.Text, cmbEvent.Text, dtFrom.Value, dtTo.Value)
        If foo IsNot Nothing Then
            ' The current selection is saved and written back after the rebuild, so a chosen user
            ' survives the new date or event range even if it is no longer in the list.
            Dim sval As String = cmbCreated.Text
            cmbCreated.Items.Clear()
            cmbCreated.Items.Add("All")
            For i As Integer = 0 To UBound(foo)
                If foo(i) IsNot Nothing Then cmbCreated.Items.Add(foo(i))
            Next
            cmbCreated.Text = sval
        End If
        foo = belratoDistinctLogRacks(cmbFacility.Text, cmbEvent.Text, dtFrom.Value, dtTo.Value)
        If foo IsNot Nothing Then
            Dim sval As String = cmbRack.Text
            cmbRack.Items.Clear()
            cmbRack.Items.Add("All")
            For i As Integer = 0 To UBound(foo)
                ' Racks skip empty strings as well as Nothing; users and glass skip only Nothing.
                If foo(i) IsNot Nothing AndAlso foo(i) <> "" Then cmbRack.Items.Add(foo(i))
            Next
            cmbRack.Text = sval
        End If
        foo = belratoDistinctGlass(cmbFacility.Text, cmbEvent.Text, dtFrom.Value, dtTo.Value)
        If foo IsNot Nothing Then
            Dim sval As String = cmbGlass.Text
            cmbGlass.Items.Clear()
            cmbGlass.Items.Add("All")
            For i As Integer = 0 To UBound(foo)
                If foo(i) IsNot Nothing Then cmbGlass.Items.Add(foo(i))
            Next
            cmbGlass.Text = sval
        End If
        frmLoaded = True
    End Sub

    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLoaded = True
        btnSubmit.BackColor = Color.Lime
        ' A date or event handed in by the caller loads at once. Otherwise the Lime button asks
        ' the user to submit.
        If dt2 <> "" Or sEvent <> "" Then
            btnSubmit.BackColor = SystemColors.Control
            loadData()
        End If
    End Sub
    Private Sub me_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        writeReg("BELRATO_LASTCOL_EVENTS", lastCol)
        writeReg("BELRATO_ASC_EVENTS", asc)
    End Sub
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCreated.SelectedIndexChanged,
        cmbEvent.SelectedIndexChanged, cmbRack.SelectedIndexChanged, cmbGlass.SelectedIndexChanged
        ' Lime on the submit button marks filter changes that have not been applied yet.
        If frmLoaded Then btnSubmit.BackColor = Color.Lime
    End Sub
    ''' <summary>
    ''' Facility change, Refresh and Submit share this handler: it rebuilds the dropdowns for the
    ''' current range and then reloads the rows.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged, btnRefresh.Click, btnSubmit.Click
        btnSubmit.BackColor = SystemColors.Control
        If frmLoaded Then loadDropdowns()
        If frmLoaded Then loadData()

        ' sender is late bound here, so any sender that has a Name property works.
        If sender.name = "cmbFacility" Then writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
    End Sub
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged, dtTo.ValueChanged
        btnSubmit.BackColor = Color.Lime
        ' Dates change the available racks, users and glass, so the lists are rebuilt, but the
        ' rows are not reloaded until Submit.
        If frmLoaded Then loadDropdowns()
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles lblToday.DoubleClick
        btnSubmit.BackColor = SystemColors.Control
        dtFrom.Value = Today
        dtTo.Value = Today
        loadData()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        cmbEvent.Text = "All"
        cmbRack.Text = "All"
        cmbGlass.Text = "All"
        cmbCreated.Text = "All"
        btnSubmit.BackColor = Color.Lime
        ' Only the filters and the list are reset. Nothing reloads until Submit, which the Lime
        ' button signals.
        LV1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Event, facility and dates are filtered by belratoLoadEvents. Rack, user and glass are filtered
    ''' locally in applyFilters.
    ''' </summary>
    Private Sub loadData()
        If Not frmLoaded Then Exit Sub
        If cmbFacility.Text = "" Then Exit Sub
        Try
            ' The picker values become strings through implicit conversion before being passed to
            ' the query.
            Dim dt1 As String = dtFrom.Value, dt2 As String = dtTo.Value, selEvent As String = cmbEvent.Text
            belratoItems = belratoLoadEvents(cmbFacility.Text, selEvent, dt1, dt2)
        Catch ex As Exception
            ' If the query fails, the list, the working copy and the counters are emptied.
            LV1.Items.Clear()
            LoadList.Clear()
            lblT.Text = 0
            lblCount.Text = ""
            Exit Sub
        End Try

        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        Refresh()
        lblRows.Text = "Rows"

        Dim iList As New List(Of ListViewItem)
        For i = 0 To UBound(belratoItems)
            ' The first column is the formatted timestamp. The subitems added after it follow the
            ' Col order, so Col values can index SubItems directly; id is not a column and goes
            ' into Tag.
            Dim item = New ListViewItem(CDate_(belratoItems(i, Col.tStamp), "MM/dd/yy hh:mm tt"))
            item.ForeColor = Color.Black
            item.UseItemStyleForSubItems = False
            With item
                .Tag = belratoItems(i, Col.id)
                .ToolTipText = .Tag
                .SubItems.Add(belratoItems(i, Col.eventName))
                .SubItems.Add(belratoItems(i, Col.user))
                .SubItems.Add(belratoItems(i, Col.eventDesc))
                .SubItems.Add(belratoItems(i, Col.branch))
                .SubItems.Add(belratoItems(i, Col.glass))
                .SubItems.Add(belratoItems(i, Col.sqft))
                .SubItems.Add(belratoItems(i, Col.weight))
                .SubItems.Add(belratoItems(i, Col.polish))
                .SubItems.Add(belratoItems(i, Col.miter))
                .SubItems.Add(belratoItems(i, Col.glassId))
                .SubItems.Add(belratoItems(i, Col.item))
                .SubItems.Add(belratoItems(i, Col.rack))
            End With
            iList.Add(item)
        Next
        LoadList.Clear()
        LoadList.AddRange(iList)
        ' applyFilters narrows LoadList, and sortColumn then puts LoadList into LV1; until that
        ' call the list stays empty.
        applyFilters()

        ' toggle is False, so the saved direction is reapplied rather than flipped.
        sortColumn(lastCol, False)

        Dim tsq As Double, twt As Double, pol As Integer, mtr As Integer
        ' Totals are computed only when an event or a rack is chosen. Otherwise all four show 0.
        If cmbEvent.Text = "All" And cmbRack.Text = "All" Then
            lblSqFt.Text = 0
            lblWeight.Text = 0
            lblPolish.Text = 0
            lblMiter.Text = 0
        Else
            For j As Integer = 0 To LV1.Items.Count - 1
                ' Cell text is converted implicitly to numbers, so a blank or non-numeric cell
                ' raises an exception here.
                tsq += LV1.Items(j).SubItems(Col.sqft).Text
                twt += LV1.Items(j).SubItems(Col.weight).Text
                pol += LV1.Items(j).SubItems(Col.polish).Text
                mtr += LV1.Items(j).SubItems(Col.miter).Text
            Next

            ' CInt rounds the sum, for example 10.4 + 2.3 = 12.7 shows as 13.
            lblSqFt.Text = CInt(tsq)
            lblWeight.Text = CInt(twt)
            lblPolish.Text = pol
            lblMiter.Text = mtr
        End If

        lblT.Text = LV1.Items.Count
        lblCount.Text = "LOADED"
        ' Re-enables export, which lblCSV_Click disables after each export.
        lblCSV.Enabled = True
    End Sub
    Private Sub applyFilters()
        ' Filters are cumulative: each filterCombo call narrows the list left by the one before.
        If frmLoaded = True Then
            filterCombo(Col.rack, cmbRack.Text)
            filterCombo(Col.user, cmbCreated.Text)
            filterCombo(Col.glass, cmbGlass.Text)
        End If

    End Sub
    Private Sub filterCombo(ByVal idx As Integer, ByVal Value As String)
        ' "All", Nothing and the partly typed "Al" or "A" are treated as no filter.
        If Value = "All" Or Value = "Al" Or Value = "A" Or Value Is Nothing Then Exit Sub
        Dim imhList As New List(Of ListViewItem)
        For Each i As ListViewItem In LoadList
            ' Matching is a case-sensitive substring test, so rack "1" also keeps rack "12".
            If i.SubItems(idx).Text.Contains(Value.Trim) Then imhList.Add(i)
        Next
        LoadList = imhList
    End Sub
    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        Dim imgListRowHeight As New ImageList
        imgListRowHeight.ImageSize = New Size(1, ht)
        lv.SmallImageList = imgListRowHeight
    End Sub
    Enum Col
        tStamp = 0
        eventName = 1
        user = 2
        eventDesc = 3
        branch = 4
        glass = 5
        sqft = 6
        weight = 7
        polish = 8
        miter = 9
        glassId = 10
        item = 11
        rack = 12
        id = 13
    End Enum
    Private lastCol As Integer = 0
    Private asc As Integer = 1

    Private Sub listView1_ColumnClick(ByVal sender As Object,
                   ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        ' Clicking a column flips the direction when it is the current sort column, and starts
        ' ascending otherwise. The new state is saved at once.
        sortColumn(e.Column, True)
        writeReg("BELRATO_LASTCOL_EVENTS", lastCol)
        writeReg("BELRATO_ASC_EVENTS", asc)
    End Sub
    Private Sub sortColumn(ByVal column As Integer, toggle As Boolean)
        Dim asc_text = "^ "
        Dim dsc_text = "v "
        ' Old arrow prefixes are stripped before the new one is added, so arrows never stack up on
        ' the header text.
        If lastCol = column Then
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(asc_text, "").Replace(dsc_text, "")
            If toggle = True Then asc *= -1
        Else
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(asc_text, "").Replace(dsc_text, "")
            If toggle = True Then asc = 1
        End If
        If asc > 0 Then LV1.Columns(column).Text = dsc_text & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = asc_text & LV1.Columns(column).Text

        Dim len As Integer = LoadList.Count
        ' For an empty LoadList, len is 0 and the array is empty, so the loops do nothing and LV1
        ' is cleared.
        Dim lviArray(len - 1) As ListViewItem

        ' Selection sort: each pass finds the smallest (asc = 1) or largest remaining row, moves
        ' it into lviArray and removes it from LoadList. For "b","a","c" ascending, the passes
        ' take "a", then "b", then "c".
        For k As Integer = 0 To len - 1
            Dim total As Integer = LoadList.Count
            Dim z As Integer = 0
            ' Columns whose header contains "Time" compare as dates; all other columns compare as
            ' plain strings, so "10" sorts before "9".
            If InStr(LV1.Columns(column).Text, "Time") > 0 Then
                For i As Integer = 1 To total - 1
                    If asc = 1 Then
                        If CDate(LoadList(i).SubItems(column).Text).CompareTo(CDate(LoadList(z).SubItems(column).Text)) < 0 Then z = i
                    Else
                        If CDate(LoadList(i).SubItems(column).Text).CompareTo(CDate(LoadList(z).SubItems(column).Text)) > 0 Then z = i
                    End If
                Next
            Else
                For i As Integer = 1 To total - 1
                    If asc = 1 Then
                        If LoadList(i).SubItems(column).Text.CompareTo(LoadList(z).SubItems(column).Text) < 0 Then z = i
                    Else
                        If LoadList(i).SubItems(column).Text.CompareTo(LoadList(z).SubItems(column).Text) > 0 Then z = i
                    End If
                Next
            End If
            lviArray(k) = LoadList.Item(z)
            ' Remove drops the first equal reference, and each ListViewItem appears once, so
            ' exactly the picked row is removed.
            LoadList.Remove(lviArray(k))
        Next
        LoadList.Clear()
        LoadList.AddRange(lviArray)
        lastCol = column
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
    End Sub
    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        ' Tag holds the event id from Col.id. The scan log form opens modally for that id and is
        ' disposed once it closes.
        Dim id As String = LV1.SelectedItems(0).Tag
        If id <> "" Then
            frmBELRATOScanLog.belratoID = id
            frmBELRATOScanLog.ShowDialog()
            frmBELRATOScanLog.Dispose()
        End If
    End Sub
    Private Sub LV1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV1.SelectedIndexChanged
        lblRows.Text = String.Format("{0} Rows Selected", LV1.SelectedItems.Count)
    End Sub
    Dim hit As ListViewHitTestInfo
    Private Sub LV1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The hit-test result is kept so the context menu's copy command knows which cell was
            ' right-clicked.
            hit = LV1.HitTest(e.Location)
            Popup.Show(CType(sender, Control), e.Location)
        End If
    End Sub
    Private Sub mnuCopyCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyCell.Click
        If Not hit.SubItem Is Nothing Then
            ' The copied text gets a trailing space.
            Dim sout As String = String.Format("{0} ", hit.SubItem.Text)
            Clipboard.SetText(sout)
            If mDataSQL.ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub

    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count <= 0 Then Exit Sub
        'CSV ****************************************
        Dim csvHeadline As String = "BELRATO Events Export"
        ' Each CSV row starts with the Tag id, so every list column is shifted one place right.
        ' That is why csvArray has one column more than LV1, and why SubItems uses col - 1.
        Dim sHeaderString As String = "BELRATO ID,"
        For col As Integer = 0 To LV1.Columns.Count - 1
            sHeaderString &= String.Format("{0}", LV1.Columns(col).Text)
            If col < LV1.Columns.Count - 1 Then sHeaderString &= ","
        Next
        Dim csvArray(LV1.Items.Count - 1, LV1.Columns.Count) As String
        For row As Integer = 0 To LV1.Items.Count - 1
            csvArray(row, 0) = LV1.Items(row).Tag
            For col As Integer = 1 To LV1.Columns.Count
                csvArray(row, col) = LV1.Items(row).SubItems(col - 1).Text
            Next
        Next
        writeCSV(csvHeadline, sHeaderString, csvArray, True)

        ' Disabled after export until the next loadData enables it again.
        lblCSV.Enabled = False
    End Sub

End Class
