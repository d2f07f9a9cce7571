' Shows the transaction history for one serial in a list view, narrowed by an item filter, with a
' right-click menu and a CSV export. On load, loadFilter fills the item combo, then loadData
' builds rows from dbTransactions(Serial) into LoadList, lets applyFilters narrow it, and
' repopulates lv1. frmLoaded stays False until the first load finishes, so the loads during
' startup always show every row. The menu handlers read the hit test that the last right-click
' stored in hit.
Imports System.Windows.Forms.ListView
Public Class frmTransLog
    ''' <summary>
    ''' Must be set before the form loads, since the combo list, the grid and the export all query
    ''' by it.
    ''' </summary>
    Public Serial As String
    Private frmLoaded As Boolean
    Private LoadList As New List(Of ListViewItem)
    Private hit As ListViewHitTestInfo

    ''' <summary>
    ''' Each value is a column index in the array from dbTransactions and also the sub-item index in
    ''' lv1, because loadData adds sub-items in this order with serial as the item text.
    ''' </summary>
    Public Enum col
        serial = 0
        item = 1
        trn = 2
        bld = 3
        shp = 4
        nsid = 5
        nsName = 6
        time = 7
        qty = 8
        typ = 9
        done = 10
        loc = 11
        rack = 12
        user = 13
        due = 14
    End Enum

    Private Sub me_Load(sender As Object, e As EventArgs) Handles Me.Load

        Call loadFilter()

        Call loadData()

        frmLoaded = True
    End Sub

    Private Sub loadFilter()

        '   first filter
        Dim dt1 As String(,) = dbTransactionItems(Serial)
        cmbFilter1.Items.Clear()
        cmbFilter1.Items.Add("All")
        ' UBound gives the last row of the first dimension, so each row adds its column 0 value
        ' after "All".
        For i = 0 To UBound(dt1)
            cmbFilter1.Items.Add(dt1(i, 0))
        Next
        ' Setting the index raises SelectedIndexChanged, which runs loadData before me_Load calls
        ' it again.
        cmbFilter1.SelectedIndex = 0

    End Sub

    Private Sub cmbFilter1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilter1.SelectedIndexChanged
        Call loadData()
    End Sub

    Private Sub loadData()
        Dim dt As String(,) = dbTransactions(Serial)

        '   build ListViewItem
        Dim lvi As New List(Of ListViewItem)
        For r = 0 To UBound(dt)
            Dim li As New ListViewItem(dt(r, col.serial))

            ' The tooltip decodes the trn and typ codes through setTip.
            li.ToolTipText = setTip(dt(r, col.trn), dt(r, col.typ))

            li.SubItems.Add(dt(r, col.item))
            li.SubItems.Add(dt(r, col.trn))
            li.SubItems.Add(dt(r, col.bld))
            li.SubItems.Add(dt(r, col.shp))
            li.SubItems.Add(dt(r, col.nsid))
            li.SubItems.Add(dt(r, col.nsName))

            li.SubItems.Add(dt(r, col.time))
            li.SubItems.Add(dt(r, col.qty))
            li.SubItems.Add(dt(r, col.typ))
            li.SubItems.Add(dt(r, col.done))
            li.SubItems.Add(dt(r, col.loc))
            li.SubItems.Add(dt(r, col.rack))

            li.SubItems.Add(dt(r, col.user))
            li.SubItems.Add(dt(r, col.due))

            lvi.Add(li)
        Next

        ' LoadList first holds every row, then applyFilters may swap in a narrower list before it
        ' is copied into lv1.
        LoadList.Clear()
        LoadList.AddRange(lvi)

        Call applyFilters()

        lv1.Items.Clear()
        lv1.Items.AddRange(LoadList.ToArray)

    End Sub

    ''' <summary>
    ''' Two code lookups joined by "for": trn "W" with typ "D" gives "Work Order for Door". An
    ''' unknown trn gives "?", and any unlisted typ, including blank, gives "Shipping".
    ''' </summary>
    Private Function setTip(trn As String, typ As String) As String

        Dim t1 As String
        Select Case trn
            Case "A"
                t1 = "Assembly"
            Case "W"
                t1 = "Work Order"
            Case "T"
                t1 = "Transfer Order"
            Case "S"
                t1 = "Sales Order"
            Case "B"
                t1 = "Build Event"
            Case "O"
                t1 = "Transfer Out"
            Case "I"
                t1 = "Receive In"
            Case "F"
                t1 = "Sales Fulfillment"
            Case Else
                t1 = "?"
        End Select

        Dim t2 As String
        Select Case typ
            Case "M"
                t2 = "Master Unit"
            Case "S"
                t2 = "Setup Kit"
            Case "D"
                t2 = "Door"
            Case "G"
                t2 = "Glass"
            Case "R"
                t2 = "Door Glass"
            Case "P"
                t2 = "Powdercoat"
            Case Else
                t2 = "Shipping"
        End Select

        Return String.Format("{0} for {1}", t1, t2)

    End Function

#Region "Filters"
    Private Sub applyFilters()
        If frmLoaded Then
            Call filterCombo(col.item, cmbFilter1.Text)
        End If
    End Sub

    Private Sub filterCombo(idx As Integer, Value As String)

        ' "All" leaves LoadList unchanged, so every row is shown.
        If Value = "All" Then Exit Sub

        Dim Records As New List(Of ListViewItem)
        For Each li In LoadList
            ' This is an exact match, so choosing an item shows only rows for that item.
            If li.SubItems(idx).Text.Trim = Value.Trim Then Records.Add(li)
        Next
        ' Replaces the list rather than editing it, so it only ever narrows the rows loadData has
        ' just built.
        LoadList = Records
    End Sub
#End Region

#Region "RIGHT-CLICK MENU"

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles lv1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The hit is kept because the menu click arrives later, and both menu handlers read
            ' it.
            hit = lv1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If Not hit.SubItem Is Nothing Then

            ' A trailing space is appended to the copied cell text.
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))

            If ProgrammerMe() Then
                MsgBox(hit.SubItem.Text)
            End If

        End If
    End Sub

    Private Sub OpenGPS_Click(sender As Object, e As EventArgs) Handles OpenGPS.Click
        '   pull out the coordinates and open in MAPS
        If Not hit.SubItem Is Nothing Then
            Dim l As ListViewItem = hit.Item
            ' The rack column is read as a comma pair: "41.5,-87.6" splits into two numeric parts
            ' and is sent as a maps query, while text without a comma or with non-numeric parts
            ' does nothing.
            Dim loc As String = l.SubItems(col.rack).Text
            If InStr(loc, ",") > 0 Then
                Dim geo As String() = Split(loc, ",")
                If IsNumeric(geo(0)) And IsNumeric(geo(1)) Then
                    Dim url As String = "http://Google.com/maps?q=" & loc
                    openLink(url)
                End If
            End If
        End If
    End Sub


#End Region

#Region "REPORTING / HELP"

    Private Sub rptCSV_Click(sender As Object, e As EventArgs) Handles rptCSV.Click

        Dim _rptName As String = "Transaction Log Report"
        Dim exportHeader = "$Serial,$item,$trn,$bld at,$shp at,$nsid,$nsmn,tm,qty,$typ,done,$loc,$Rack,$User,Due"
        ' Queries again and exports every row for the serial, whatever the combo filter shows.
        Dim dt As String(,) = dbTransactions(Serial)
        writeCSV(_rptName, exportHeader, dt, True)

    End Sub

    Private Sub HelpIcon_Click(sender As Object, e As EventArgs) Handles HelpIcon.Click
        ' The help document path is appended to the base address in mGlobal.url.
        Dim url As String = mGlobal.url & "Documents/Transaction_Report_Codes.pdf"
        Call OpenLink(url)
    End Sub

#End Region


End Class
