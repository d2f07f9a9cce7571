' Lists projects from the database in a filterable, sortable ListView and acts on the selected
' rows. loadProjects fetches a two-dimensional string array, by status or by ID, and turns each
' row into a ListViewItem kept in LoadList. applyFilters then narrows that list by customer and
' name text, and drops closed statuses when "All Open" is chosen, before fillListView shows it.
' Sorting and the export buttons work on the rows as displayed, so they see the current filter and
' order. Both loading steps do nothing until the form is shown, and every refresh calls
' loadProjects before applyFilters.
Imports System.Windows
Imports System.Windows.Forms.ListViewItem

Public Class frmProjectMain
    ''' <summary>
    ''' Columns available for List Changes and Exports
    ''' </summary>
    Public Enum Col
        proID
        status
        Status2
        qtyMade
        serial
        team
        customer
        proName
        colors
        qty
        discount
        price
        description
        deliverTo
        deliveries
        createdBy
        created
        ActualStart
        ExpectComplete
        ExpectAward
        ActualAward
        ExpectStart
        ActualComplete
    End Enum
    ''' <summary>
    ''' Default columns Shown in the projects list shown upon Opening Window
    ''' </summary>
    Public Enum pr
        ID
        status
        qtyMade
        serial
        customer
        projectName
        colors
        projectQty
        created
    End Enum

    Dim frmLoaded As Boolean 'prevent events from firing until Loaded
    ''' <summary>
    ''' Raw rows from the last query, indexed (row, field); only loadProjects reads it.
    ''' </summary>
    Dim projects(,) As String
    ''' <summary>
    ''' Working list for applyFilters; each filter step swaps in a new list, so LoadList itself is
    ''' never trimmed.
    ''' </summary>
    Dim ItemList As New List(Of ListViewItem)
    ''' <summary>
    ''' Every row from the last successful load, in query order; sorting the view does not reorder
    ''' it.
    ''' </summary>
    Dim LoadList As New List(Of ListViewItem)
    ''' <summary>
    ''' Hit-test from the last right-click, read later by Copy Cell to know which cell was under the
    ''' pointer.
    ''' </summary>
    Dim hit As ListViewHitTestInfo
    Private lastCol As Integer = 0
    ''' <summary>
    ''' 1 means ascending, -1 descending; it flips when the same column is clicked twice in a row.
    ''' </summary>
    Private asc As Integer = 1

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab, and suppressing the key press stops the control from
            ' also handling Enter.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        If mDataSQL.Dev Then Me.BackColor = mDataSQL.DevColor
        ' Rows are stretched to 25 pixels with a blank image list rather than by font size.
        setLV_row_Height(LV1, 25)
    End Sub
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' These combo settings may raise SelectedIndexChanged, but frmLoaded is still False, so
        ' nothing loads until the single explicit load below.
        cmbStatus.Text = "In Progress"
        cmbStatus2.Text = "All"
        ' Paints the form before the possibly slow first load.
        Me.Refresh()
        frmLoaded = True
        loadProjects()
        applyFilters()

    End Sub
    ''' <summary>
    ''' Only the status combos and txtID trigger a new query; the name and customer boxes just
    ''' refilter rows already in memory.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStatus.SelectedIndexChanged, cmbStatus2.SelectedIndexChanged, tName.Validated, tCust.Validated, txtID.Validated
        If sender.name = "cmbStatus" Then
            ' Clearing the ID makes loadProjects query by status instead of fetching a single
            ' project.
            txtID.Text = ""
            loadProjects()
        End If
        If sender.name = "cmbStatus2" Then
            loadProjects()
        End If
        If sender.name = "txtID" Then
            loadProjects()
        End If

        applyFilters()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        loadProjects()
        applyFilters()
    End Sub
    Private Sub loadProjects()
        If frmLoaded = False Then Exit Sub
        ' The In Progress button is only offered while that status is selected.
        btnInProgress.Visible = cmbStatus.Text = "In Progress"

        Try
            LV1.Items.Clear()
            ' A non-empty ID overrides both status combos.
            If txtID.Text = "" Then
                projects = mDataSQL.dbProjects(mProject.proStatus(cmbStatus.Text), cmbStatus2.Text)
            Else
                projects = mDataSQL.dbProjectById(txtID.Text)
            End If
        Catch ex As Exception
            MsgBox("Projects could not be loaded: " & ex.Message, MsgBoxStyle.Exclamation)
            ' On failure the list is emptied so the following applyFilters shows no rows rather
            ' than stale ones.
            LoadList.Clear()
            Exit Sub

        End Try


        ' UBound gives the last row index, so the loop covers rows 0 through highest.
        Dim highest As Integer = UBound(projects)
        Dim dateFormat As String = "MM/dd/yyyy"
        Dim loaded As List(Of ListViewItem) = New List(Of ListViewItem)
        For i = 0 To highest

            Dim item As ListViewItem
            item = New ListViewItem(projects(i, 0))
            With item
                ' Subitems 1 and 2 take fields 24 and 25; from subitem 3 on, subitem k holds field
                ' k-1, so subitems 16–22 are the date fields 15–21.
                .SubItems.Add(mProject.proStatus_toString(projects(i, 24)))
                .SubItems.Add(projects(i, 25))
                .SubItems.Add(projects(i, 2))
                .SubItems.Add(projects(i, 3))
                .SubItems.Add(projects(i, 4))
                .SubItems.Add(projects(i, 5))
                .SubItems.Add(projects(i, 6))
                .SubItems.Add(projects(i, 7))
                .SubItems.Add(projects(i, 8))
                .SubItems.Add(projects(i, 9))
                .SubItems.Add(projects(i, 10))
                .SubItems.Add(projects(i, 11))
                .SubItems.Add(projects(i, 12))
                .SubItems.Add(projects(i, 13))
                .SubItems.Add(projects(i, 14))
                .SubItems.Add(CDate_(projects(i, 15), dateFormat))
                .SubItems.Add(CDate_(projects(i, 16), dateFormat))
                .SubItems.Add(CDate_(projects(i, 17), dateFormat))
                .SubItems.Add(CDate_(projects(i, 18), dateFormat))
                .SubItems.Add(CDate_(projects(i, 19), dateFormat))
                .SubItems.Add(CDate_(projects(i, 20), dateFormat))
                .SubItems.Add(CDate_(projects(i, 21), dateFormat))
                .SubItems.Add(projects(i, 22))
            End With
            loaded.Add(item)
            ' Progress shows every fifth row (0, 5, 10...); with 11 rows the last message is
            ' "Loading 10 of 10".
            If i Mod 5 = 0 Then
                Dim mesg As String = "Loading " & i & " of " & highest
                ssAccount.Text = mesg
                Status1.Refresh()
                Me.Refresh()
            End If
        Next

        LoadList.Clear()
        LoadList.AddRange(loaded)
    End Sub
    Private Sub setLV_row_Height(ByRef lv As ListView, ByVal ht As Integer)
        ' A ListView row grows to its small image height, so a 1-pixel-wide image list of height
        ' ht sets the row height.
        Dim iml As New ImageList
        iml.ImageSize = New Size(1, ht)
        lv.SmallImageList = iml
    End Sub
    ''' <summary>
    ''' Shows the list in LV1 with its shaded rows.
    ''' </summary>
    Private Sub fillListView(list As List(Of ListViewItem))
        LV1.Items.Clear()
        LV1.Items.AddRange(list.ToArray)
        colorEveryOther()
    End Sub
    ''' <summary>
    ''' change background colors of every 2 rows
    ''' </summary>
    Private Sub colorEveryOther()
        ' Rows 0, 3, 6... get the blue background and the rest white; this runs after every fill
        ' or sort because colours follow position.
        For x = 0 To LV1.Items.Count - 1
            If x Mod 3 = 0 Then 'odd sec background
                LV1.Items(x).BackColor = Color.LightSkyBlue
            Else
                LV1.Items(x).BackColor = Color.White
            End If
            ' Makes each subitem use the row's background colour.
            LV1.Items(x).UseItemStyleForSubItems = True
        Next
    End Sub
    Private Sub listView1_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column)
    End Sub
    Private Sub sortColumn(ByVal column As Integer)
        ' Clicking the sorted column again reverses the direction; a new column always starts
        ' ascending.
        If lastCol = column Then
            asc *= -1
        Else
            asc = 1
        End If
        With LV1
            ' get the number of items in the ListView.

            Dim NumItems As Integer = .Items.Count
            .BeginUpdate()
            Dim SortArray(NumItems - 1) As ListViewItem

            ' Get the items from the ListView into an array.
            For i As Integer = 0 To NumItems - 1

                Dim max As Integer = .Items.Count
                Dim mItem As Integer = 0

                ' The strict comparison keeps the earliest of equal items, so ties stay in their
                ' current order.
                For j = 1 To max - 1
                    If asc = 1 Then
                        ' Number and date columns compare by value, others as text.
                        If compareCells(column, .Items(j).SubItems(column).Text, .Items(mItem).SubItems(column).Text) < 0 Then
                            mItem = j
                        End If
                    Else
                        If compareCells(column, .Items(j).SubItems(column).Text, .Items(mItem).SubItems(column).Text) > 0 Then
                            mItem = j
                        End If
                    End If
                Next
                SortArray(i) = .Items(mItem)
                .Items.RemoveAt(mItem)
            Next
            .Items.AddRange(SortArray)
            .EndUpdate()
            colorEveryOther()
            lastCol = column
        End With
    End Sub
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        ' Date range is 16–22; for example a click on column 20 (ExpectStart) goes to
        ' CompareCellValues with isDate True.
        Dim isDate As Boolean = column >= Col.created And column <= Col.ActualComplete
        ' Columns that are neither date nor numeric use String.CompareTo, a culture-aware text
        ' comparison, so "10" sorts before "9" there.
        If Not (isDate Or column = Col.proID Or column = Col.qtyMade Or column = Col.serial Or column = Col.qty Or column = Col.discount Or column = Col.price) Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, isDate)
    End Function

    Private Sub applyFilters()
        If frmLoaded = False Then Exit Sub
        ' Starts from the full loaded set each time, so clearing a filter box brings rows back
        ' without a new query.
        ItemList = LoadList
        filterCombo(Col.customer, tCust.Text)
        filterCombo(Col.proName, tName.Text)
        ' Exclusion matches substrings, so any status containing one of these phrases is hidden.
        If cmbStatus.Text = "All Open" Then
            ExcludeCombo("Closed;;Close / Requote;;Complete;;Lost / Cancelled")
        End If
        fillListView(ItemList)
    End Sub
    Private Sub filterCombo(ByVal idx As Integer, ByVal Value As String)
        ' An empty or missing filter leaves ItemList unchanged.
        If Value = "" Or Value Is Nothing Then Exit Sub
        Dim matches As New List(Of ListViewItem)
        For Each item In ItemList
            ' Case-insensitive substring match; only the filter value is trimmed, not the cell
            ' text.
            If item.SubItems(idx).Text.ToLower.Contains(Value.ToLower.Trim) Then
                matches.Add(item)
            End If
        Next
        ItemList = matches
    End Sub
    Private Sub ExcludeCombo(ByVal Value As String)
        If Value = "" Or Value Is Nothing Then Exit Sub
        ' Values are separated by ";;", so "Closed;;Complete" yields two phrases to test.
        Dim values() As String = Strings.Split(Value, ";;")
        Dim kept As New List(Of ListViewItem)
        For Each item In ItemList
            Dim add As Boolean = True
            For Each val As String In values
                ' A row is dropped as soon as its status cell contains any listed phrase.
                If item.SubItems(Col.status).Text.ToLower.Contains(val.ToLower.Trim) Then

                    add = False
                    Exit For
                End If
            Next
            If add Then kept.Add(item)
        Next
        ItemList = kept
    End Sub
    ''' <summary>
    ''' Show Project Info Form 
    ''' </summary>
    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        ' The double-clicked row's subitem 4 (the serial column) is passed on.
        viewItem(LV1.SelectedItems(0).SubItems(4).Text)
    End Sub
    Private Sub viewItem(ByVal number As String)
        ' Once openConfiguration returns, SerialNum is reset and the list is reloaded so edits
        ' show.
        openConfiguration(number)
        SerialNum = 0
        loadProjects()
        applyFilters()
    End Sub

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Saved now because by the time the menu item is clicked the pointer has moved.
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub mnuComplete_Click(sender As Object, e As EventArgs) Handles mnuComplete.Click
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        ' All selected rows must pass the status check, or none are changed.
        If StatusOK_toComplete() = False Then Exit Sub
        If MsgBox("Are you sure you want to mark projects complete?", MsgBoxStyle.YesNo, "Complete!") = MsgBoxResult.Yes Then
            For iRow = 0 To LV1.SelectedItems.Count - 1
                ' Each selected row is identified by its subitem 4 text.
                Dim proId As String = LV1.SelectedItems(iRow).SubItems(4).Text
                dbMarkProjectComplete(proId)
            Next
            loadProjects()
            applyFilters()
        End If
    End Sub
    Private Function StatusOK_toComplete() As Boolean
        For iRow = 0 To LV1.SelectedItems.Count - 1
            ' The display text in subitem 1 is converted back to a status value for comparison.
            Dim stat As mProject.proStatuses = proStatus(LV1.SelectedItems(iRow).SubItems(1).Text)
            If stat = mProject.proStatuses.bidding Or
                stat = mProject.proStatuses.contracted Or
                stat = mProject.proStatuses.inProgress Then
                Continue For
            Else
                ' The first disallowed row stops the check; with no selection the function returns
                ' True.
                MsgBox("A Project is not in a status that can be changed. Select from Bidding, Contracted and " &
                       "In-Progress")
                Return False


            End If
        Next
        Return True
    End Function


    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        If StatusOK_toComplete() = False Then Exit Sub
        ' Status and reason are read from the dialog after it closes, then it is disposed so the
        ' next use starts with empty values.
        frmProjectClose.ShowDialog()
        Dim status As String = frmProjectClose.status
        Dim reason As String = frmProjectClose.reason
        frmProjectClose.Dispose()
        ' Both must be non-empty; otherwise nothing is written and a message is shown.
        If status <> "" And reason <> "" Then
            For iRow = 0 To LV1.SelectedItems.Count - 1
                Dim proId As String = LV1.SelectedItems(iRow).SubItems(4).Text
                dbMarkProjectRequote(proId, status, reason)
            Next
            loadProjects()
            applyFilters()
        Else
            MsgBox("Status2 or Reason not supplied", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click

        If hit.SubItem IsNot Nothing Then
            ' The copied text gets a trailing space appended.
            Clipboard.SetText($"{hit.SubItem.Text} ")
            If mDataSQL.ProgrammerMe Then MsgBox(hit.SubItem.Text)
        End If
    End Sub

    Private Sub btnInProgress_Click(sender As Object, e As EventArgs) Handles btnInProgress.Click
        ' Builds nine fields per displayed row: ID, status, qtyMade, serial, customer, name,
        ' colors, qty and created (subitems 0, 1, 3, 4, 6, 7, 8, 9, 16).
        Dim lines(LV1.Items.Count - 1, 8) As String
        For i = 0 To LV1.Items.Count - 1
            lines(i, 0) = LV1.Items(i).Text
            lines(i, 1) = LV1.Items(i).SubItems(1).Text
            lines(i, 2) = LV1.Items(i).SubItems(3).Text
            lines(i, 3) = LV1.Items(i).SubItems(4).Text
            lines(i, 4) = LV1.Items(i).SubItems(6).Text
            lines(i, 5) = LV1.Items(i).SubItems(7).Text
            lines(i, 6) = LV1.Items(i).SubItems(8).Text
            lines(i, 7) = LV1.Items(i).SubItems(9).Text
            lines(i, 8) = LV1.Items(i).SubItems(16).Text

        Next
        mProject.Project_InProgress(lines)
    End Sub

    Private Sub btnExpBom_Click(sender As Object, e As EventArgs) Handles btnExpBom.Click
        Dim title As String = "Project Report"
        Dim columns As String = ""
        Dim data(LV1.Items.Count - 1, LV1.Columns.Count - 1) As String
        For i = 0 To LV1.Items.Count - 1
            For j = 0 To LV1.Columns.Count - 1
                ' Headers are collected only while reading row 0, so with no rows the column
                ' string stays empty; each name is prefixed with "$" and comma-separated, e.g.
                ' "$ID,$Status".
                If i = 0 Then
                    If j > 0 Then columns &= ","
                    columns &= "$" & LV1.Columns(j).Text
                End If
                ' Column 0 is the item text itself; later columns come from the subitems.
                If j = 0 Then data(i, j) = LV1.Items(i).Text
                If j > 0 Then data(i, j) = LV1.Items(i).SubItems(j).Text
            Next
        Next
        mGlobal.writeCSV(title, columns, data, True)

    End Sub

End Class
