''' <summary>
''' Shows the orders that belratoNorrevoOrders returns for one facility and date range in LV1, lets
''' the user sort by clicking a column header and exports the rows to CSV. loadData builds
''' ListViewItems into LoadList, sortColumn reorders LoadList, and colorEveryOther copies LoadList
''' into LV1, so LoadList holds the display order. frmLoaded stays False until Shown, which keeps
''' loadData from running while Load restores saved values. The sort column and direction are saved
''' with writeReg after each header click and read back with readReg on the next load. A lime submit
''' button means the filters changed since the last load.
''' </summary>
Public Class frmBELRATO_Norrevo
    ''' <summary>
    ''' False during Load, so a facility change fired while restoring the saved facility cannot
    ''' start a query before the form is shown.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' One row per order in the first dimension; fields are read by fixed positions in the second.
    ''' </summary>
    Private belratoItems(,) As String
    ''' <summary>
    ''' Master copy of the rows in their current sort order; LV1 is refilled from it after every
    ''' load or sort.
    ''' </summary>
    Private LoadList As New List(Of ListViewItem)
    ''' <summary>
    ''' Stored on right-click so the Copy Cell menu item knows which cell was under the mouse.
    ''' </summary>
    Private hit As ListViewHitTestInfo
    Private lastCol As Integer = 0
    ''' <summary>
    ''' Sort direction: 1 for ascending and -1 for descending; the header gets "v " for ascending
    ''' and "^ " for descending.
    ''' </summary>
    Private asc As Integer = 1
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab, and suppressing the key press stops the control from handling
            ' it as well.
            SelectNextControl(ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then BackColor = DevColor
        Try
            cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")
            dt1.Value = Today
            dt2.Value = Today.AddDays(7)

            ' If a saved value cannot be converted, the Catch leaves the remaining defaults in
            ' place (column 0, ascending).
            lastCol = CInt(readReg("BELRATO_LASTCOL_NORREVO", 0))
            asc = CInt(readReg("BELRATO_ASC_NORREVO", 1))

        Catch ex As Exception
        End Try

        ' A 25-pixel row height makes the rows taller than the default.
        setLV_row_Height(LV1, 25)

    End Sub

    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLoaded = True
        btnSubmit.BackColor = Color.Lime
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dt1.ValueChanged, dt2.ValueChanged
        ' Changing a date only marks the results as stale; the query waits for Submit or Refresh.
        If frmLoaded Then btnSubmit.BackColor = Color.Lime
    End Sub

    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged, btnRefresh.Click, btnSubmit.Click
        btnSubmit.BackColor = SystemColors.Control
        loadData()
        ' The handler is shared and sender is late-bound, so the facility is saved only when the
        ' combo box raised the event.
        If sender.name = "cmbFacility" Then writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        btnSubmit.BackColor = Color.Lime
        LV1.Items.Clear()
    End Sub
    Private Sub loadData()
        If Not frmLoaded Then Exit Sub
        If cmbFacility.Text = "" Then Exit Sub

        Try
            ' If the query fails, the method returns before clearing LV1, so the previous results
            ' stay on screen.
            belratoItems = belratoNorrevoOrders(cmbFacility.Text, dt1.Value, dt2.Value)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' Repaints now so "LOADING" shows before the loop blocks the UI thread.
        Refresh()

        Dim nodeList As New List(Of ListViewItem)
        Dim timeFormat As String = "MM/dd"
        For i As Integer = 0 To UBound(belratoItems, 1)
            ' Field 5 becomes column 0, and the ID in field 0 is kept only in Tag and the tooltip.
            Dim Lvi As New ListViewItem(belratoItems(i, 5)) With {.ForeColor = Color.Black}
            With Lvi
                .Tag = belratoItems(i, 0)                                                   'ID
                .ToolTipText = .Tag

                .SubItems.Add(belratoItems(i, 2))                                           'Branch
                ' A non-empty field 41 takes priority over field 17. For example, if field 41 is
                ' "" and field 17 is "24.5", the width shown is Frac("24.5").
                If belratoItems(i, 41) <> "" Then
                    .SubItems.Add(Frac(belratoItems(i, 41)))                                'Width
                Else
                    .SubItems.Add(Frac(belratoItems(i, 17)))                                'Width
                End If

                If belratoItems(i, 42) <> "" Then
                    .SubItems.Add(Frac(belratoItems(i, 42)))                                'Height
                Else
                    .SubItems.Add(Frac(belratoItems(i, 18)))                                'Height
                End If

                .SubItems.Add(belratoItems(i, 12))                                          'Note
                .SubItems.Add(belratoItems(i, 13))                                          'NORREVO Note
                .SubItems.Add(belratoItems(i, 24))                                          'Process
                .SubItems.Add(belratoItems(i, 16))                                          'Glass

                .SubItems.Add(CDate(belratoItems(i, 34)).ToString("M/d h:mm tt"))           'Last Scan Time
                .SubItems.Add(belratoItems(i, 32))                                          'User
                .SubItems.Add(belratoItems(i, 14))                                          'Order Date
                .SubItems.Add(belratoItems(i, 15))                                          'Due Date
            End With
            nodeList.Add(Lvi)
        Next
        LoadList.Clear()
        LoadList.AddRange(nodeList)

        ' With toggle False the saved direction is kept and only the header arrow is redrawn for
        ' the restored column.
        sortColumn(lastCol, False)

        colorEveryOther()

        lblT.Text = LV1.Items.Count

        lblCount.Text = "LOADED"

        ' Export is enabled after each load and disabled again after each export.
        lblCSV.Enabled = True

    End Sub
    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        Dim LV_RowHeight As ImageList = New ImageList
        ' The image list's 1-by-ht images force each row to ht pixels high without showing a
        ' visible icon.
        LV_RowHeight.ImageSize = New Size(1, ht)
        lv.SmallImageList = LV_RowHeight
    End Sub

    Private Sub colorEveryOther()
        LV1.Items.Clear()
        ' Replaces all rows in LV1 with LoadList in its current order.
        LV1.Items.AddRange(LoadList.ToArray)

        For i As Integer = 0 To LV1.Items.Count - 1
            LV1.Items(i).UseItemStyleForSubItems = True
        Next
    End Sub

    Private Sub listView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        Dim column As Integer = e.Column
        sortColumn(column, True)

        colorEveryOther()

        ' Saved after sortColumn has updated lastCol and asc, so the next load restores this exact
        ' sort.
        writeReg("BELRATO_LASTCOL_NORREVO", lastCol)
        writeReg("BELRATO_ASC_NORREVO", asc)
    End Sub
    Private Sub sortColumn(column As Integer, toggle As Boolean)
        Dim strUp As String = "^ "
        Dim strDn As String = "v "

        'Remove the '^ ' From the Original Column
        If lastCol = column Then      'Same Column
            ' Removes any existing arrow first so that repeated clicks on a column do not stack
            ' prefixes such as "v ^ ".
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(strUp, "").Replace(strDn, "")
            If toggle Then asc *= -1                                    'Only Reverse Sort If Column is Clicked Twice
        Else                                                            'Different Column
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(strUp, "").Replace(strDn, "")
            If toggle Then asc = 1
        End If
        ' For example, "Branch" sorted ascending becomes "v Branch".
        If asc > 0 Then LV1.Columns(column).Text = strDn & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = strUp & LV1.Columns(column).Text

        'Sort Column
        Dim SortedCount = LoadList.Count
        ' Selection sort over LoadList: each pass moves the lowest (or, descending, highest) text
        ' to the next slot, so it takes about n²/2 comparisons. Because the comparison is strict,
        ' equal values keep their current order. Size and date columns compare by value.
        Dim SortedList(SortedCount - 1) As ListViewItem
        For j As Integer = 0 To SortedCount - 1
            ' LoadList shrinks by one item each pass, so the inner scan covers only the items not
            ' yet placed.
            Dim max As Integer = LoadList.Count
            Dim iMax As Integer = 0
            For i = 1 To max - 1
                ' Any asc value other than 1 takes the descending branch.
                If asc = 1 Then
                    If compareCells(column, LoadList(i).SubItems(column).Text, LoadList(iMax).SubItems(column).Text) < 0 Then
                        iMax = i
                    End If
                Else
                    If compareCells(column, LoadList(i).SubItems(column).Text, LoadList(iMax).SubItems(column).Text) > 0 Then
                        iMax = i
                    End If
                End If
            Next
            SortedList(j) = LoadList(iMax)
            ' Removes the chosen item by reference, so rows with identical text are still removed
            ' one at a time.
            LoadList.Remove(SortedList(j))
        Next
        LoadList.Clear()
        LoadList.AddRange(SortedList)
        lastCol = column
    End Sub
    ''' <summary>
    ''' Width and height (2, 3) compare as inches, Last Scan, OrdDate and DueDate (8, 10, 11) as
    ''' dates, other columns as text.
    ''' </summary>
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        ' Columns 2 and 3 hold Frac output, so they are compared through Decm rather than as text.
        If column = 2 Or column = 3 Then Return Decm(a).CompareTo(Decm(b))
        If column <> 8 And column <> 10 And column <> 11 Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, True)
    End Function

    'Right click Context menu
    Private Sub LV1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Stores the item and subitem under the cursor before the context menu opens.
            hit = LV1.HitTest(e.Location)
            Popup.Show(DirectCast(sender, Control), e.Location)
        End If
    End Sub
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If Not hit.SubItem Is Nothing Then
            ' The copied text ends with an extra space after the cell value.
            Clipboard.SetText($"{hit.SubItem.Text} ")
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub
    '****************************************************************************************************************
    'Export CSV File
    '****************************************************************************************************************
    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count <= 0 Then Exit Sub

        Dim fileName = "NORREVO Order Report"
        ' The ID column comes first and has no matching ListView column, so every header is
        ' shifted by one. The sorted column's header still includes its arrow prefix.
        Dim headers As String = "BELRATO ID,"
        For h As Integer = 0 To LV1.Columns.Count - 1
            headers &= $"{LV1.Columns(h).Text}"
            If h < LV1.Columns.Count - 1 Then headers &= ","
        Next

        ' Has one extra column: column 0 holds the ID from Tag.
        Dim csvItems(LV1.Items.Count - 1, LV1.Columns.Count) As String
        For i As Integer = 0 To LV1.Items.Count - 1
            csvItems(i, 0) = LV1.Items(i).Tag
            For v As Integer = 1 To LV1.Columns.Count
                ' CSV column v takes list column v - 1 because column 0 already holds the ID.
                csvItems(i, v) = LV1.Items(i).SubItems(v - 1).Text
            Next
        Next

        writeCSV(fileName, headers, csvItems, True)
        lblCSV.Enabled = False

    End Sub
End Class
