''' <summary>
''' A Windows form that lists rows for a chosen facility and date range from getBelratoOpts in LV1,
''' with a summary of average efficiency, total square feet and total pieces. frmLoaded holds off
''' loading until the form is shown, and a lime submit button marks inputs changed since the last
''' load. LoadList keeps the items in the current sort order: sortColumn reorders it and
''' colorEveryOther copies it into LV1, so both run after every load and header click. lastCol and
''' asc carry the sort across reloads, and the CSV label exports the shown rows.
''' </summary>
Public Class frmBELRATO_Opts

    Dim frmLoaded As Boolean
    Dim belratoItems(,) As String

    Dim LoadList As New List(Of ListViewItem)

    Dim hit As ListViewHitTestInfo

    ''' <summary>
    ''' lastCol is the index of the last sorted column; asc is 1 for ascending and -1 for
    ''' descending, flipped by multiplying by -1.
    ''' </summary>
    Dim lastCol As Integer = 0, asc As Integer = 1

#Region "Form Stuff"
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab; suppressing the key keeps the focused control from also
            ' acting on it.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Dev Then Me.BackColor = DevColor
        Try
            ' Restores the last facility, defaulting to empty; any failure here is ignored and the
            ' form keeps its defaults.
            cmbFacility.Text = mGlobal.readReg("QE_OUTPUT2_LOCT", "")
            dt1.Value = Date.Today
            dt2.Value = Date.Today
        Catch ex As Exception
        End Try
        ' A 1-pixel-wide image list 25 pixels tall makes every row at least 25 pixels high.
        setLV_row_Height(LV1, 25)
    End Sub

    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set only once shown, so a SelectedIndexChanged raised while Load sets cmbFacility.Text
        ' does not start a load.
        frmLoaded = True
        btnSubmit.BackColor = Color.Lime
    End Sub
#End Region

#Region "Refresh Button"
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dt1.ValueChanged, dt2.ValueChanged
        If frmLoaded Then btnSubmit.BackColor = Color.Lime
    End Sub

    ''' <summary>
    ''' Facility change, refresh and submit all clear the pending highlight and reload.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged, btnRefresh.Click, btnSubmit.Click
        btnSubmit.BackColor = SystemColors.Control
        loadData()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        btnSubmit.BackColor = Color.Lime
        LV1.Items.Clear()
        lblSummary.ForeColor = Color.Black
        lblSummary.Text = "Summary"
    End Sub
#End Region

    Private Sub loadData()
        If Not frmLoaded Then Exit Sub
        If cmbFacility.Text = "" Then Exit Sub
        ' If getBelratoOpts throws, the error is shown and the list is left as it was.
        ' The dates go by Value: Mono shows no Text for a Custom format left without its pattern.
        Try : belratoItems = getBelratoOpts(cmbFacility.Text, dt1.Value, dt2.Value) : Catch ex As Exception : MsgBox(ex.Message) : Exit Sub : End Try

        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        Me.Refresh()

        Dim loadThese As New List(Of ListViewItem)

        Dim avg As Double = 0.0
        Dim sqFt As Double = 0.0
        Dim pcCnt As Integer = 0

        ' UBound gives the last row index of the first dimension. Cells 1, 3, 4, 6, 7 and 5 fill
        ' the row in that order, and cell 0 goes into the Tag.
        For idx As Integer = 0 To UBound(belratoItems)
            Dim itm As New ListViewItem(belratoItems(idx, 1)) With {.ForeColor = Color.Black}
            With itm
                .Tag = belratoItems(idx, 0)
                .ToolTipText = .Tag
                .SubItems.Add(belratoItems(idx, 3))
                .SubItems.Add(belratoItems(idx, 4))
                .SubItems.Add(belratoItems(idx, 6))
                .SubItems.Add(belratoItems(idx, 7))
                .SubItems.Add(belratoItems(idx, 5))
                avg += dbl(belratoItems(idx, 4))
                sqFt += dbl(belratoItems(idx, 6))
                pcCnt += dbl(belratoItems(idx, 7))
            End With
            loadThese.Add(itm)
        Next

        LoadList.Clear()
        LoadList.AddRange(loadThese)
        ' Passing False reapplies the previous column and direction to the new rows without
        ' flipping it.
        sortColumn(lastCol, False)
        colorEveryOther()

        lblT.Text = LV1.Items.Count
        lblCount.Text = "LOADED"
        lblCSV.Enabled = True

        If LV1.Items.Count > 0 Then
            lblSummary.ForeColor = Color.Red
            ' The average divides by the row count, e.g. efficiencies 80, 90 and 95 give 265 / 3 =
            ' 88.33%.
            lblSummary.Text = $"Efficiency for date range: {Math.Round(avg / LV1.Items.Count, 2)}%{vbCrLf}"
            lblSummary.Text += $" Total SqFt: {Math.Round(sqFt, 2)}   Total Pieces: {pcCnt} "
        Else
            lblSummary.ForeColor = Color.Black
            lblSummary.Text = "Summary"
        End If
    End Sub

    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        Dim MyImgList As New ImageList
        MyImgList.ImageSize = New Size(1, ht)
        lv.SmallImageList = MyImgList
    End Sub

    Private Sub colorEveryOther()
        ' Rebuilds LV1 from LoadList so the list shows the sorted order.
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)

        For idx As Integer = 0 To LV1.Items.Count - 1
            LV1.Items(idx).UseItemStyleForSubItems = True
        Next
    End Sub

    Private Sub listView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column, True)

        colorEveryOther()

        ' Stores the current sort column and direction in the registry.
        writeReg("BELRATO_LASTCOL_NORREVO", lastCol)
        writeReg("BELRATO_ASC_NORREVO", asc)
    End Sub

    ''' <summary>
    ''' Selection sort: each pass scans what is left of LoadList for the smallest (ascending) or
    ''' largest item and moves it into lItem, so n items take about n²/2 comparisons.
    ''' </summary>
    Private Sub sortColumn(column As Integer, toggle As Boolean)
        'Setup ascending & descending signifiers
        Dim aD As String = "^ "
        Dim de As String = "v "

        'Determine what the last sort was and if it is the same sort as the previous - if so, change the asc to desc or vice versa
        If lastCol = column Then
            ' Markers are stripped before one is added again, so repeated clicks never stack
            ' prefixes.
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(aD, "").Replace(de, "")
            If toggle Then asc *= -1
        Else
            'reset header of last sorted column, remove asc and desc
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(aD, "").Replace(de, "")
            ' A new column always starts ascending when toggled; without toggle it keeps the
            ' current direction.
            If toggle Then asc = 1
        End If

        'Add identifier to clicked column:
        If asc > 0 Then LV1.Columns(column).Text = de & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = aD & LV1.Columns(column).Text

        Dim liCnt As Integer = LoadList.Count

        ' With no items this is a zero-length array, and the loop below does not run.
        Dim lItem(liCnt - 1) As ListViewItem

        For C = 0 To liCnt - 1
            Dim cnt As Integer = LoadList.Count
            Dim lwCnt As Integer = 0
            ' Starts at 1 because item 0 is the first candidate.
            For index As Integer = 1 To cnt - 1
                If asc = 1 Then
                    ' Time stamp and number columns compare by value. Ties keep the earlier item
                    ' because the comparison is strict.
                    If compareCells(column, LoadList(index).SubItems(column).Text, LoadList(lwCnt).SubItems(column).Text) < 0 Then _
                    lwCnt = index
                Else
                    ' For values 5, 2, 9 descending, the passes pick 9, then 5, then 2.
                    If compareCells(column, LoadList(index).SubItems(column).Text, LoadList(lwCnt).SubItems(column).Text) > 0 Then _
                    lwCnt = index
                End If
            Next
            lItem(C) = (LoadList(lwCnt))
            ' Removes that exact item from LoadList, so the next pass scans only what is left.
            LoadList.Remove(lItem(C))
        Next

        LoadList.Clear()
        LoadList.AddRange(lItem)

        lastCol = column
    End Sub

    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        Dim isDate As Boolean = column = 0
        ' Column 0 compares as a date and columns 2 to 4 by value; every other column uses plain
        ' string CompareTo.
        If Not (isDate Or (column >= 2 And column <= 4)) Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, isDate)
    End Function

    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count > 0 Then
            Dim SaveTo As String = "Opt Efficiency Report"
            Dim csvHdr As String = "BELRATO ID,"
            For idx As Integer = 0 To LV1.Columns.Count - 1
                ' Headers are copied as shown, including any "v " or "^ " sort marker.
                csvHdr += $"{LV1.Columns(idx).Text}"
                If idx < LV1.Columns.Count - 1 Then csvHdr += ","
            Next
            ' Column 0 holds the Tag as the BELRATO ID, so every list column shifts right by one.
            Dim ary(LV1.Items.Count - 1, LV1.Columns.Count) As String
            For idx As Integer = 0 To LV1.Items.Count - 1
                ary(idx, 0) = LV1.Items(idx).Tag
                For idx1 As Integer = 1 To LV1.Columns.Count
                    ary(idx, idx1) = LV1.Items(idx).SubItems(idx1 - 1).Text
                Next
            Next
            writeCSV(SaveTo, csvHdr, ary, True)
            ' Stays disabled until the next load enables it again.
            lblCSV.Enabled = False
        End If
    End Sub
End Class
