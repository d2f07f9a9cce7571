''' <summary>
''' Form that lists WIP stock items with a three-character flag code and lets the user filter them,
''' pick one, edit its flags and save. loadData fills myList and the ListView from dbStockWipItems,
''' then reapplies the current filter. Selecting a row copies the part, description and flags into
''' lblDesc and txtAlt, and their Tags keep the part and the original flags. Save checks the entry,
''' writes and logs under code 110 only when the flags changed, then reloads; double-clicking two
''' labels opens reports.
''' </summary>
Public Class frmWIP_StockFlags


    ''' <summary>
    ''' Column indexes into the rs array; the ListView subitems are ordered Part, Alt, Desc instead.
    ''' </summary>
    Public Enum col
        Part
        Desc
        Uom
        Alt
    End Enum

    ''' <summary>
    ''' Holds every loaded row so filtering can build subsets without querying again.
    ''' </summary>
    Dim myList As New List(Of ListViewItem)

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load, btnRefresh.Click
        loadData()
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        ' An empty filter reloads from the database, so clearing the box also refreshes the data.
        If txtFilter.Text = "" Then
            loadData()
        Else
            applyFilter(txtFilter.Text)
        End If
    End Sub

    Private Sub loadData()
        setLV_row_Height(lv1, 25)
        myList.Clear()
        Dim rs(,) As String = dbStockWipItems()
        For i As Integer = 0 To UBound(rs)
            Dim li As New ListViewItem(rs(i, col.Part))
            With li
                .SubItems.Add(rs(i, col.Alt))
                .SubItems.Add(rs(i, col.Desc))
                myList.Add(li)
            End With
        Next
        lv1.Items.Clear() : lv1.Items.AddRange(myList.ToArray)
        lblDesc.Tag = "" : lblDesc.Text = ""
        txtAlt.Tag = "" : txtAlt.Text = ""
        ' Keeps the view filtered after a refresh or save; a blank or whitespace filter leaves the
        ' full list.
        applyFilter(txtFilter.Text)
    End Sub

    Private Sub applyFilter(ByVal value As String)
        If value.Trim = "" Then Exit Sub
        Dim subList As New List(Of ListViewItem)
        For Each l In myList
            ' Case-insensitive match on part (subitem 0) or flags (subitem 1) only, so "ssf"
            ' matches flags "SSF" but description text is never searched.
            If l.SubItems(0).Text.ToLower.Contains(value.ToLower.Trim) Or l.SubItems(1).Text.ToLower.Contains(value.ToLower.Trim) Then
                subList.Add(l)
            End If
        Next
        lv1.Items.Clear()
        lv1.Items.AddRange(subList.ToArray())
    End Sub


    Private Sub setLV_row_Height(ByRef lv As ListView, ByVal ht As Integer)
        Dim img As New ImageList
        ' A 1-pixel-wide image of height ht forces every row to ht pixels.
        img.ImageSize = New Size(1, ht)
        lv.SmallImageList = img
    End Sub

    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.SelectedIndexChanged
        If lv1.SelectedItems.Count > 0 Then
            ' The part number in the Tag is what save writes against, and txtAlt.Tag keeps the
            ' original flags for change detection.
            lblDesc.Tag = lv1.SelectedItems(0).SubItems(0).Text
            lblDesc.Text = lv1.SelectedItems(0).SubItems(2).Text
            txtAlt.Tag = lv1.SelectedItems(0).SubItems(1).Text
            txtAlt.Text = lv1.SelectedItems(0).SubItems(1).Text
        End If
    End Sub


    Private Sub lblItemList_Click(sender As Object, e As EventArgs) Handles lblItemList.DoubleClick
        Dim mTitle As String = sender.text
        Dim mwidths As String = "Part_150,Description_350,UOM_50,Flags_70"
        Dim rs(,) As String = dbStockWipItems()
        ShowReport(mTitle, mwidths, rs)

    End Sub


    Private Sub lblChanges_Click(sender As Object, e As EventArgs) Handles lblChanges.DoubleClick
        Dim mTitle As String = sender.text & " Report"
        Dim mwidths As String = "Time Stamp_200,Part_150,Change_300,User_150"
        ' Reads changes under the same code 110 that btnSave logs with.
        Dim rs(,) As String = dbStockFlagChanges("110")
        ShowReport(mTitle, mwidths, rs)
    End Sub

    Private Function Valid() As Boolean
        If lblDesc.Tag = "" Then Return False ' no part item selected
        If txtAlt.Text = "" Then Return False
        ' Needs exactly three characters, each an uppercase S or F: "SFS" passes, "SFX" fails at
        ' the third check.
        If Len(txtAlt.Text) <> 3 Then Return False
        Dim str() As Char = txtAlt.Text.ToCharArray
        If str(0) <> "S" And str(0) <> "F" Then Return False
        If str(1) <> "S" And str(1) <> "F" Then Return False
        If str(2) <> "S" And str(2) <> "F" Then Return False
        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Valid() = False Then
            MsgBox("Invalid Entry")
            txtAlt.Focus()
            Exit Sub
        End If
        ' Unchanged flags skip the update, the log entry and the reload.
        If txtAlt.Text <> txtAlt.Tag Then ' changes have been made
            dbUpdateStockFlags(lblDesc.Tag, txtAlt.Text)
            Dim mUser As String = MyUser(3)
            logScan(110, lblDesc.Tag, String.Format("Stock WIP flags changed from {0} to {1}", txtAlt.Tag, txtAlt.Text))
            loadData()
        End If

    End Sub
End Class
