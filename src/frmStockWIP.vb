''' <summary>
''' Shows stock work-in-progress items from the database in a list, lets the user filter and pick
''' one, and saves a new three-letter flag code for it. myList keeps the full set from the last
''' load, and applyFilter narrows the view from it. Selecting a row copies the part number into
''' lblDesc.Tag and the current flags into txtAlt.Tag. Save checks the entry, writes it only if the
''' flags changed, logs the old and new values, and then reloads.
''' </summary>
Public Class frmStockWIP

    Private myList As New List(Of ListViewItem)

    Public Enum col
        Part
        Desc
        Uom
        Alt
    End Enum

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadData()
    End Sub

    Private Sub loadData()
        ' The array is indexed by row and then by the col enum (Part 0, Desc 1, Alt 3), and UBound
        ' gives the last row index.
        Dim wip As String(,) = mDataSQL.dbStockWipItems()
        myList.Clear()
        For x = 0 To UBound(wip)
            ' Sub-items are stored as part, flags, description, which is not the col order; the
            ' filter and selection code index by this stored order.
            Dim itm1 As New ListViewItem(wip(x, col.Part))
            With itm1
                .SubItems.Add(wip(x, col.Alt))
                .SubItems.Add(wip(x, col.Desc))
                myList.Add(itm1)
            End With
        Next
        lv1.Items.Clear()
        lv1.Items.AddRange(myList.ToArray)
        ' Clearing the tags makes Valid fail until a row is selected again.
        lblDesc.Tag = ""
        lblDesc.Text = ""
        txtAlt.Tag = ""
        txtAlt.Text = ""
        ' Re-applying the current filter keeps the user's view after a reload triggered by save.
        applyFilter(txtFilter.Text)
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        If txtFilter.Text = "" Then
            loadData()
        Else
            applyFilter(txtFilter.Text)
        End If
    End Sub

    Private Sub applyFilter(value As String)
        ' A blank or whitespace-only filter leaves the list as it is.
        If value.Trim = "" Then Exit Sub

        Dim result As New List(Of ListViewItem)
        For Each itm In myList
            ' Matches without regard to case on the part or flags column, so "ff" matches flags
            ' "SFF".
            If itm.SubItems(0).Text.ToLower.Contains(value.ToLower.Trim) Or itm.SubItems(1).Text.ToLower.Contains(value.ToLower.Trim) Then
                result.Add(itm)
            End If
        Next
        lv1.Items.Clear()
        lv1.Items.AddRange(result.ToArray)
    End Sub


    Private Sub lv1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv1.SelectedIndexChanged
        If lv1.SelectedItems.Count > 0 Then
            lblDesc.Tag = lv1.SelectedItems(0).SubItems(0).Text
            lblDesc.Text = lv1.SelectedItems(0).SubItems(2).Text
            txtAlt.Tag = lv1.SelectedItems(0).SubItems(1).Text
            txtAlt.Text = lv1.SelectedItems(0).SubItems(1).Text
        End If
    End Sub

    Private Sub lblItemList_Click(sender As Object, e As EventArgs) Handles lblItemList.DoubleClick
        Dim heading As String = sender.text
        Dim Labels As String = "Part_150,Description_350,UOM_50,Flags_70"
        Dim result As String(,) = mDataSQL.dbStockWipItems()
        mGlobal.ShowReport(heading, Labels, result)
    End Sub

    Private Sub lblChanges_Click(sender As Object, e As EventArgs) Handles lblChanges.DoubleClick
        Dim heading As String = sender.text & " Report"
        Dim Labels As String = "Time Stamp_200,Part_150,Change_300,User_150"
        Dim result As String(,) = mDataSQL.dbStockFlagChanges("110")
        mGlobal.ShowReport(heading, Labels, result)
    End Sub

    Private Function Valid() As Boolean
        If lblDesc.Tag = "" Then Return False
        If txtAlt.Text = "" Then Return False
        If Len(txtAlt.Text) <> 3 Then Return False
        Dim str() As Char = txtAlt.Text.ToCharArray
        ' Each of the three characters must be an uppercase S or F: "SFS" passes and "sfs" fails.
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

        ' Unchanged flags skip both the update and the log entry.
        If txtAlt.Text <> txtAlt.Tag Then
            mDataSQL.dbUpdateStockFlags(lblDesc.Tag, txtAlt.Text)
            Dim user As String = mGlobal.MyUser(3)
            ' Code 110 is the same code the changes report queries, so every saved change appears
            ' there.
            mDataSQL.logScan(110, lblDesc.Tag, $"Stock WIP flags changed from {txtAlt.Tag} to {txtAlt.Text}")
            loadData()
        End If
    End Sub
End Class
