' Shows the scan log for Serial in a list view, with a combo box that narrows rows by item. On
' load, loadFilter fills the combo and loadData fetches rows from dbScans, keeps them in LoadList,
' filters them and shows them. frmLoaded is set last, so loads before that stay unfiltered. The
' CSV report always writes every dbScans row for Serial, whatever the filter.
Imports System.Collections.Generic
Imports System.Windows.Forms
Public Class frmScanLog
    Public Serial As String
    Private frmLoaded As Boolean

    Private LoadList As New List(Of ListViewItem)
    Private hit As ListViewHitTestInfo

    ''' <summary>
    ''' Values match the sub-item positions built in loadData, so col.item is index 1.
    ''' </summary>
    Public Enum col
        serial
        item
        time
        evnt
        user
    End Enum

    Private Sub frmScanLog_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadFilter()
        loadData()
        frmLoaded = True
    End Sub

    Private Sub loadFilter()
        Dim DS(,) As String = dbScanItems(Serial)
        cmbFilter1.Items.Clear()
        cmbFilter1.Items.Add("All")
        ' UBound on a two-dimensional array gives the last row index, and column 0 of each row
        ' becomes a combo entry.
        For iCnt = 0 To UBound(DS)
            cmbFilter1.Items.Add((DS(iCnt, 0)))
        Next
        ' Setting the index raises SelectedIndexChanged, which runs loadData before Load's own
        ' call.
        cmbFilter1.SelectedIndex = 0
    End Sub

    Private Sub cmbFilter1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilter1.SelectedIndexChanged
        loadData()
    End Sub

    Private Sub loadData()
        Dim DS(,) As String = dbScans(Serial)
        Dim Items As New List(Of ListViewItem)
        For ii = 0 To UBound(DS)
            Dim X As ListViewItem
            X = New ListViewItem(DS(ii, 0))
            X.SubItems.Add(DS(ii, 1))
            X.SubItems.Add(DS(ii, 2))
            X.SubItems.Add(DS(ii, 3))
            X.SubItems.Add(DS(ii, 4))
            Items.Add(X)
        Next
        ' LoadList is rebuilt from fresh data each time, so one item filter never stacks on an
        ' earlier one.
        LoadList.Clear()
        LoadList.AddRange(Items)
        applyFilters()

        lv1.Items.Clear()
        lv1.Items.AddRange(LoadList.ToArray)
    End Sub

    Private Sub applyFilters()
        If Not frmLoaded Then Exit Sub
        filterCombo(col.item, cmbFilter1.Text)
    End Sub

    Private Sub filterCombo(ByVal idx As Integer, ByVal Value As String)
        If Value = "All" Then Exit Sub
        Dim List As New List(Of ListViewItem)
        For Each X As ListViewItem In LoadList
            ' This is a substring match, so a filter value also keeps items that only contain it.
            If X.SubItems(idx).Text.Contains(Value.Trim) Then List.Add(X)
        Next
        LoadList = List
    End Sub

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles lv1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The hit is kept so mnuCopyCell_Click copies the cell under the pointer when the menu
            ' opened.
            hit = lv1.HitTest(e.Location)
            Popup.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem Is Nothing = False Then
            ' A trailing space is added after the cell text.
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub

    Private Sub rptCSV_Click(sender As Object, e As EventArgs) Handles rptCSV.Click
        Dim Title As String = "Scan Log Report"
        Dim sColNames As String = "$Serial,$Item,Time,$Event,$User"
        Dim DS(,) As String = dbScans(Serial)
        writeCSV(Title, sColNames, DS, True)
    End Sub

End Class
