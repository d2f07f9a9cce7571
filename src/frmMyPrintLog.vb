''' <summary>
''' Shows the current user's print log events for one department, starting from a chosen date and
''' time, in a list view that can be narrowed by two text filters and exported to CSV. Each load
''' queries the database, rebuilds LoadList, filters it and refills LV. Any date, time or filter
''' change reloads from the database. LoadList keeps the filtered rows, and the export reads from
''' it.
''' </summary>
Public Class frmMyPrintLog
    Enum col
        time = 0
        serial = 1
        msg = 2
    End Enum

    Public Dept As String
    Private deptName As String
    Private frmLoaded As Boolean
    Private LoadList As New List(Of ListViewItem)


    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmPrintLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A Dept other than "L" or "T" leaves deptName unset, so the title starts without a
        ' dashboard name.
        If Dept = "L" Then
            deptName = "Logistics Dashboard "
        End If
        If Dept = "T" Then
            deptName = "Tempering Dashboard "
        End If

        loadData()
        ' This is set only after the first loadData, so the first load skips filtering and later
        ' loads apply both filters.
        frmLoaded = True

    End Sub


    Private Sub loadData()
        Dim user = MyUser(3)
        ' Takes the date part of dt1 and the time part of tm1, e.g. 5 March plus 14:30 gives 5
        ' March 14:30.
        Dim start As DateTime = dt1.Value.Date + tm1.Value.TimeOfDay
        Text = String.Format("{0} Print Log: {1}", deptName, user)
        Dim mData(,) As String = dbGetUserPrintLogEvents(Dept, user, CStr(start))
        Dim newList As New List(Of ListViewItem)

        'build from mData       
        For i As Integer = 0 To UBound(mData, 1)
            ' Row columns 0, 1 and 2 become the item text and two subitems, matching the col
            ' order.
            Dim itm As New ListViewItem(mData(i, 0))
            itm.SubItems.Add(mData(i, 1))
            itm.SubItems.Add(mData(i, 2))

            newList.Add(itm)
        Next

        LoadList.Clear()
        LoadList.AddRange(newList)
        applyFilters()
        LV.Items.Clear()
        LV.Items.AddRange(LoadList.ToArray)

    End Sub

    Private Sub applyFilters()
        If Not frmLoaded Then Exit Sub
        filterCombo(col.serial, txtFilter1.Text)
        filterCombo(col.msg, txtFilter2.Text)
    End Sub

    Private Sub filterCombo(idx As Integer, Value As String)
        Dim filterList As New List(Of ListViewItem)
        For Each itm In LoadList
            Dim Rec_ID As String = CStr(itm.Tag)
            ' Matching is a case-insensitive substring test against the trimmed filter, so an
            ' empty filter keeps every row. Each call narrows LoadList further, so a row must
            ' match both filters.
            Dim found As Boolean = (itm.SubItems(idx).Text.ToLower.Contains(Value.ToLower.Trim))
            If found Then filterList.Add(itm)
        Next

        LoadList = filterList
    End Sub

    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.CloseUp, dt1.ValueChanged, tm1.ValueChanged, txtFilter1.Validated, txtFilter2.Validated
        loadData()
    End Sub

    Private Sub btnExpBom_Click(sender As Object, e As EventArgs) Handles btnExpBom.Click
        Dim FileName As String = "MyPrintLog"
        Dim Headers As String = ""
        ' With no rows the first bound is -1, so the array has zero rows and only headers are
        ' exported.
        Dim output(LoadList.Count - 1, LV.Columns.Count - 1) As String
        For colIdx As Integer = 0 To LV.Columns.Count - 1
            If colIdx > 0 Then Headers += ","
            Headers += LV.Columns(colIdx).Text
        Next
        For rowIdx As Integer = 0 To LoadList.Count - 1
            For colIdx As Integer = 0 To LV.Columns.Count - 1
                If colIdx = 0 Then
                    output(rowIdx, colIdx) = LoadList(rowIdx).Text
                End If
                If colIdx > 0 Then
                    output(rowIdx, colIdx) = LoadList(rowIdx).SubItems(colIdx).Text
                End If
            Next
        Next
        writeCSV(FileName, Headers, output, True, False)
    End Sub
End Class
