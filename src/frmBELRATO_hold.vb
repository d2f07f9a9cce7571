' Lists held glass items for the chosen facility in a ListView. Release, cancel and note actions
' apply to every listed row that shares the selected row's serial, and the rows can be exported to
' CSV. Load restores saved settings, and Shown sets frmLoaded and runs loadData. loadData fetches
' a string table, builds one ListViewItem per row into LoadList, narrows it with applyFilters,
' orders it with sortColumn, and then refills LV1 from LoadList. lastCol and asc are shared by
' sortColumn, the column-click handler and the registry reads and writes.
Imports System.ComponentModel

Public Class frmBELRATO_hold

    ''' <summary>
    ''' Stays False until Shown, so the change events raised while Load assigns cmbFacility.Text and
    ''' ckToday.Checked reach loadData but exit before any fetch.
    ''' </summary>
    Dim frmLoaded As Boolean
    ''' <summary>
    ''' Rows are indexed in the first dimension and fields by fixed positions in the second;
    ''' loadData reads fields 0 to 42 of each row.
    ''' </summary>
    Dim belratoItems As String(,)
    ''' <summary>
    ''' The working set behind LV1: each filter swaps in a new narrower list, sortColumn rebuilds it
    ''' in order, and LV1 is always refilled from it.
    ''' </summary>
    Dim LoadList As New List(Of ListViewItem)
    ''' <summary>
    ''' Set by the right-click handler and read by Copy Cell.
    ''' </summary>
    Private hit As ListViewHitTestInfo
    ''' <summary>
    ''' The value of each member is its ListView column index: status is the item text (index 0),
    ''' and the rest follow the order loadData adds subitems, so SubItems(17) is currernt and P1 is
    ''' index 22.
    ''' </summary>
    Public Enum Col
        status
        branch
        serial
        item
        qty
        qtyitem
        glassID
        glass
        shape
        width
        height
        note
        norrevoNote
        process
        edge
        sqft
        weight
        currernt
        ordered
        due
        enteredBy
        entered
        P1
    End Enum
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Makes Enter move focus to the next control like Tab, and suppresses the key press so it
        ' goes no further.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        ' A read that throws is swallowed, and the settings after it keep their field defaults.
        Try
            cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")
            ckToday.Checked = readReg("BELRATO_TODAY", "FALSE")
            lastCol = readReg("BELRATO_LASTCOL_HOLD", 0)
            asc = readReg("BELRATO_ASC_HOLD", 1)
        Catch ex As Exception

        End Try

        ' A row height of 25 pixels, set through an image list.
        setLV_row_Height(LV1, 25)
    End Sub

    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        frmLoaded = True
        loadData()
    End Sub

    Private Sub me_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        writeReg("BELRATO_TODAY", ckToday.Checked)
        writeReg("BELRATO_LASTCOL_HOLD", lastCol)
        writeReg("BELRATO_ASC_HOLD", asc)
    End Sub

    ''' <summary>
    ''' One handler serves four controls; only the facility and today settings are saved right away,
    ''' chosen by the sender's Name.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged,
        ckToday.CheckedChanged, btnRefresh.Click, ckCancelled.CheckedChanged

        loadData()
        If sender.name = "cmbFacility" Then writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        If sender.name = "ckToday" Then writeReg("BELRATO_TODAY", ckToday.Checked)
    End Sub
    Private Sub loadData()
        If frmLoaded = False Then Exit Sub
        ' With no facility chosen there is nothing to query, so LV1 keeps what it already shows.
        If cmbFacility.Text = "" Then Exit Sub
        Try
            ' If this throws, the list is emptied and nothing is listed.
            belratoItems = belratoGetHoldGlass(cmbFacility.Text)
        Catch
            belratoItems = Nothing
            LoadList.Clear()
            LV1.Items.Clear()
            lblT.Text = 0
            lblCount.Text = "ERROR"
            Exit Sub
        End Try
        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' Repaints now so "LOADING" is visible while the rows are built synchronously.
        Refresh()
        Dim template As New List(Of ListViewItem)
        Dim fmt As String = "MM/dd"
        For i = 0 To UBound(belratoItems)
            ' The item text, which is the status column, comes from field 4 through
            ' belratoStatus_ToString.
            Dim LstV As New ListViewItem(belratoStatus_ToString(belratoItems(i, 4)))
            LstV.ForeColor = Color.Black
            LstV.UseItemStyleForSubItems = False
            With LstV
                ' The row ID from field 0, used by every menu action and as the first CSV field.
                .Tag = belratoItems(i, 0)
                .ToolTipText = .Tag
                .SubItems.Add(belratoItems(i, 2))
                .SubItems.Add(belratoItems(i, 6))
                .SubItems.Add(belratoItems(i, 8))
                .SubItems.Add(belratoItems(i, 9))
                .SubItems.Add(belratoItems(i, 10))
                .SubItems.Add(belratoItems(i, 5))
                .SubItems.Add(belratoItems(i, 16))
                .SubItems.Add(belratoItems(i, 23))
                ' Fields 41 and 42 take precedence over 17 and 18 for width and height whenever
                ' they are non-empty.
                If belratoItems(i, 41) <> "" Then
                    .SubItems.Add(Frac(belratoItems(i, 41)))
                Else
                    .SubItems.Add(Frac(belratoItems(i, 17)))
                End If
                If belratoItems(i, 42) <> "" Then
                    .SubItems.Add(Frac(belratoItems(i, 42)))
                Else
                    .SubItems.Add(Frac(belratoItems(i, 18)))
                End If
                .SubItems.Add(belratoItems(i, 12))
                .SubItems.Add(belratoItems(i, 13))
                .SubItems.Add(belratoItems(i, 24))
                .SubItems.Add(belratoItems(i, 25))
                .SubItems.Add(belratoItems(i, 26))
                .SubItems.Add(belratoItems(i, 27))
                .SubItems.Add(belratoItems(i, 35))
                ' Only an exact "Cancel" in field 35 is shown white on red; any other value is
                ' blue on the list's background.
                If belratoItems(i, 35) = "Cancel" Then
                    .SubItems(17).BackColor = Color.Red
                    .SubItems(17).ForeColor = Color.White
                Else
                    .SubItems(17).BackColor = LV1.BackColor
                    .SubItems(17).ForeColor = Color.Blue
                End If
                .SubItems.Add(CDate_(belratoItems(i, 14), fmt))
                .SubItems.Add(CDate_(belratoItems(i, 15), fmt))
                .SubItems.Add(belratoItems(i, 32))
                .SubItems.Add(belratoItems(i, 33))
                ' Only RS(1) is used. "AB" pads to " AB ", so RS(1) is "A"; an empty value becomes
                ' " N", so RS(1) is "N".
                Dim RS As String() = readPrint(belratoItems(i, 39))
                .SubItems.Add(RS(1))
            End With
            template.Add(LstV)
        Next
        ' The new rows replace the old ones only once every row has been built.
        LoadList.Clear()
        LoadList.AddRange(template)
        applyFilters()
        ' toggle is False, so the saved direction is reapplied rather than flipped.
        sortColumn(lastCol, False)
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        lblT.Text = LV1.Items.Count
        lblCount.Text = "LOADED"
        ' Re-enables export, which lblCSV_Click disables after writing.
        lblCSV.Enabled = True
    End Sub
    ''' <summary>
    ''' Splits the value into single characters after padding it with a space on each side; an empty
    ''' value yields the two characters " " and "N".
    ''' </summary>
    Private Function readPrint(ByVal val As String) As String()
        If val = "" Then
            val = " N"
        Else
            val = " " & val & " "
        End If
        Dim rv(Len(val) - 1) As String
        For a = 0 To Len(val) - 1
            rv(a) = val.Substring(a, 1)
        Next
        Return rv
    End Function


    Private Sub applyFilters()
        If frmLoaded = False Then Exit Sub
        ' Keeps only rows whose entered text contains today's date in M/d/yyyy form.
        filterCheckBox(Col.entered, ckToday.Checked, Today.ToString("M/d/yyyy"))
        ' Unless ckCancelled is checked, only rows whose current status contains "Hold" are kept.
        filterCheckBox(Col.currernt, Not ckCancelled.Checked, "Hold")
    End Sub

    Private Sub filterCombo(ByVal idx As Integer, Value As String)
        ' "All" or either of its prefixes, or Nothing, leaves the list unfiltered; "N" also
        ' matches empty cells as well as any text containing N.
        If Value = "All" Or Value = "Al" Or Value = "A" Or Value Is Nothing Then Exit Sub
        Dim lst As New List(Of ListViewItem)
        For Each I In LoadList
            If I.SubItems(idx).Text.Contains(Value.Trim) Or (I.SubItems(idx).Text = "" And Value = "N") Then
                lst.Add(I)
            End If
        Next
        LoadList = lst
    End Sub

    Private Sub filterCheckBox(ByVal idx As Integer, filter As Boolean, Value As String)
        ' An unchecked filter leaves LoadList unchanged.
        If Not filter Then Exit Sub
        Dim lst As New List(Of ListViewItem)
        For Each I In LoadList
            If I.SubItems(idx).Text.Contains(Value.Trim) Then
                lst.Add(I)
            End If
        Next
        LoadList = lst
    End Sub
    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        Dim imgList As New ImageList
        ' The 1-pixel-wide images set the row height to ht without taking visible width.
        imgList.ImageSize = New Size(1, ht)
        lv.SmallImageList = imgList
    End Sub
    Dim lastCol As Integer = 0
    ''' <summary>
    ''' 1 means ascending and -1 descending; both are saved to the registry.
    ''' </summary>
    Dim asc As Integer = 1
    Private Sub listView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column, True)
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        writeReg("BELRATO_LASTCOL_HOLD", lastCol)
        writeReg("BELRATO_ASC_HOLD", asc)

    End Sub

    ''' <summary>
    ''' Marks the column header with "v " for ascending or "^ " for descending, then reorders
    ''' LoadList in place. With toggle set, clicking the current column again flips the direction
    ''' and a new column starts ascending; without it the direction is kept.
    ''' </summary>
    Private Sub sortColumn(column As Integer, toggle As Boolean)
        Dim up As String = "^ "
        Dim dn As String = "v "
        If lastCol = column Then
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(up, "").Replace(dn, "")
            If toggle Then asc *= -1
        Else
            ' Strips the arrow from the previously sorted header so only one header carries it.
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(up, "").Replace(dn, "")
            If toggle Then asc = 1
        End If
        If asc > 0 Then LV1.Columns(column).Text = dn & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = up & LV1.Columns(column).Text


        ' This is a selection sort. Number and entered-date columns compare by value, others as
        ' text; MM/dd dates sort correctly only within one year. Ties keep the earlier row.
        Dim MaxIndex As Integer = LoadList.Count
        ' An empty list gives a zero-length array and the loops do not run.
        Dim SortedArray(MaxIndex - 1) As ListViewItem
        For n = 0 To MaxIndex - 1
            ' Recounted on each pass because the item picked last pass has been removed.
            Dim i As Integer = LoadList.Count
            Dim choice As Integer = 0
            For j = 1 To i - 1
                ' Each pass picks the smallest remaining cell when asc is 1 and the largest
                ' otherwise, so row n of the result is the nth in order.
                If asc = 1 Then
                    If compareCells(column, LoadList(j).SubItems(column).Text, LoadList(choice).SubItems(column).Text) < 0 Then choice = j
                Else
                    If compareCells(column, LoadList(j).SubItems(column).Text, LoadList(choice).SubItems(column).Text) > 0 Then choice = j
                End If
            Next j
            SortedArray(n) = LoadList(choice)
            ' Removes by reference, so equal-looking rows are still taken one at a time.
            LoadList.Remove(SortedArray(n))
        Next n
        LoadList.Clear()
        LoadList.AddRange(SortedArray)
        lastCol = column
    End Sub
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        Dim isDate As Boolean = column = Col.entered
        ' Width and height are compared as Decm values, so "10" sorts after "9" rather than before
        ' it.
        If column = Col.width Or column = Col.height Then Return Decm(a).CompareTo(Decm(b))
        If Not (isDate Or column = Col.serial Or column = Col.item Or column = Col.qty Or column = Col.qtyitem Or column = Col.sqft Or column = Col.weight) Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, isDate)
    End Function
    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Stores the cell under the pointer for Copy Cell, then opens the menu there.
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Sets status 0 and logs a release for each row in LV1 with the selected serial; only rows
    ''' that pass the current filters are changed. The list reloads even if the answer is No.
    ''' </summary>
    Private Sub mnuRelease_Click(sender As Object, e As EventArgs) Handles mnuRelease.Click
        If LV1.SelectedItems.Count > 0 Then
            With LV1.SelectedItems(0)
                Dim key As String = .SubItems.Item(Col.serial).Text
                Dim rv As MsgBoxResult = MsgBox(String.Format("Are you sure you want Release all items for serial : {0} from HOLD", key), MsgBoxStyle.YesNo, "RELEASE")
                If rv = MsgBoxResult.Yes Then
                    For c = 0 To LV1.Items.Count - 1
                        If LV1.Items(c).SubItems.Item(Col.serial).Text = key Then
                            Dim ID As String = LV1.Items(c).Tag
                            belratoSetOrdStatus(ID, 0)
                            logBELRATOScan(ID, "Release", "From HOLD")
                        End If
                    Next
                End If
            End With
        End If
        loadData()
    End Sub

    ''' <summary>
    ''' As Release, but sets status 2 and logs a CANCEL for each matching listed row.
    ''' </summary>
    Private Sub mnuCancel_Click(sender As Object, e As EventArgs) Handles mnuCancel.Click
        If LV1.SelectedItems.Count > 0 Then
            With LV1.SelectedItems(0)
                Dim key As String = .SubItems.Item(Col.serial).Text
                Dim rv As MsgBoxResult = MsgBox(String.Format("Are you sure you want CANCEL all items for serial : {0} ", key), MsgBoxStyle.YesNo, "CANCEL")
                If rv = MsgBoxResult.Yes Then
                    For c = 0 To LV1.Items.Count - 1
                        If LV1.Items(c).SubItems.Item(Col.serial).Text = key Then
                            Dim ID As String = LV1.Items(c).Tag
                            belratoSetOrdStatus(ID, 2)
                            logBELRATOScan(ID, "CANCEL", "From HOLD")
                        End If
                    Next
                End If
            End With
        End If
        loadData()
    End Sub


    Private Sub mnuNote_Click(sender As Object, e As EventArgs) Handles mnuNote.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim usr As String = MyUser(3)
            Dim note As String = ""
            ' Disposing the default instance after reading its note means the next access creates
            ' a new instance.
            My.Forms.frmBELRATONote.ShowDialog()
            note = My.Forms.frmBELRATONote.note
            My.Forms.frmBELRATONote.Dispose()
            ' An empty note, including a closed dialog, changes nothing.
            If note <> "" Then
                With LV1.SelectedItems(0)
                    Dim key As String = .SubItems.Item(Col.serial).Text
                    For c = 0 To LV1.Items.Count - 1
                        If LV1.Items(c).SubItems.Item(Col.serial).Text = key Then
                            Dim ID As String = LV1.Items(c).Tag
                            logBELRATOScan(ID, "Note", usr, note, "")
                            belratoSetStatus(ID, "Note", usr, "", note)
                        End If
                    Next
                End With
            End If
        End If
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click

        If hit.SubItem IsNot Nothing Then
            ' The copied text gets a trailing space.
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If

    End Sub

    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count <= 0 Then Exit Sub
        Dim fileName As String = "BELRATO Hold Export"
        Dim header As String = "BELRATO ID,"
        ' Header text is copied as shown, so the sorted column's header keeps its "v " or "^ "
        ' prefix.
        For a = 0 To LV1.Columns.Count - 1
            header &= String.Format("{0}", LV1.Columns(a).Text)
            If a < LV1.Columns.Count - 1 Then header &= ","
        Next
        ' One extra field per row for the ID: 23 columns give 24 fields, with field 0 from Tag and
        ' field c from SubItems(c - 1).
        Dim printList(LV1.Items.Count - 1, LV1.Columns.Count) As String
        For r = 0 To LV1.Items.Count - 1
            printList(r, 0) = LV1.Items(r).Tag
            For c = 1 To LV1.Columns.Count
                printList(r, c) = LV1.Items(r).SubItems(c - 1).Text
            Next
        Next
        writeCSV(fileName, header, printList, True)
        ' Stays disabled until the next load, so one load is exported at most once.
        lblCSV.Enabled = False
    End Sub
End Class
