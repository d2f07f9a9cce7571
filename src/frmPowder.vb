' Lists powder-coat jobs in a ListView, filters and sorts them, and moves a selected job through
' its statuses from a right-click menu. loadData rebuilds the rows into the shared LoadList,
' applyFilters narrows that list, and sortColumn reorders it before it is copied into LV1. Menu
' handlers check the job's current status and call the step routines pcDeliver, pcReturn,
' pcTransfer and pcReceive in that order, so a job that is behind is stepped through each stage it
' missed. After each action loadData runs again to show the new status. The Print handler also
' builds PDFs through createPdf.
Option Explicit On

Imports System.Windows.Forms.ListView
Imports PdfSharp
Imports PdfSharp.Drawing

Public Class frmPowder

    Private rptData(,) As String
    ''' <summary>
    ''' Set by a right-click in LVT_MouseDown and read by mnuCopyCell_Click to find the cell under
    ''' the pointer.
    ''' </summary>
    Private hit As ListViewHitTestInfo
    ''' <summary>
    ''' Stays False until the first loadData in frm_Shown has finished, so that first load skips
    ''' filtering and sorting and the change handlers do nothing while controls are initialised.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' Working row list shared by loadData, filterCombo and sortColumn; filterCombo replaces it
    ''' with a new list and sortColumn refills it, so hold no reference to it across calls.
    ''' </summary>
    Dim LoadList As New List(Of ListViewItem)

    ''' <summary>
    ''' Read only in the Load handler, so it must be set before the form is shown to have effect.
    ''' </summary>
    Public _readOnly As Boolean

    ''' <summary>
    ''' Column the list was last sorted on, 5 being col.shipDt; loadData re-sorts on it without
    ''' toggling after every reload.
    ''' </summary>
    Private lastCol As Integer = 5
    ''' <summary>
    ''' Sort direction: 1 for ascending, -1 for descending; only ever flipped or reset by
    ''' sortColumn.
    ''' </summary>
    Private asc As Integer = 1
    ''' <summary>
    ''' Subitem index of each ListView column, in the order loadData adds them; serial is the item
    ''' text at index 0.
    ''' </summary>
    Enum col
        serial
        tid
        qty
        product
        orderDt
        shipDt
        customer
        soNumber
        pcColor
        pcStatus
        deliverDt
        returnDt
    End Enum


    ''' <summary>
    ''' Sets the default order date to 14 days back and the status filter to All before the first
    ''' load.
    ''' </summary>
    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then BackColor = DevColor
        dtOrder.Value = calculateDaysBefore(14, Today, "")
        cmbStatus.Text = "All"

        If _readOnly Then
            Popup.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Loads before frmLoaded is set, so on this first pass applyFilters and sortColumn return at
    ''' once and rows appear in database order.
    ''' </summary>
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        loadData()
        frmLoaded = True

    End Sub

    ''' <summary>
    ''' Any filter control change or the refresh button reloads from the database, but only once the
    ''' first load is done.
    ''' </summary>
    Private Sub _ValueChanged(sender As Object, e As EventArgs) Handles cmbStatus.SelectedIndexChanged, dtOrder.CloseUp, ckHide.CheckedChanged, btnRefresh.Click
        If Not frmLoaded Then Exit Sub
        loadData()
    End Sub


    ''' <summary>
    ''' Queries all rows, builds one ListViewItem per row, drops Complete rows when the status
    ''' filter is All and Hide is checked, then filters and sorts LoadList and shows it with a
    ''' count.
    ''' </summary>
    Private Sub loadData()

        'now get all
        Dim serial As String = ""
        ' An empty serial is passed so the query returns every row, not one job.
        Dim Data(,) As String = dbConfigPc(serial)
        LV1.Items.Clear()
        Dim itmList As New List(Of ListViewItem)

        lblCount.Text = "Record Count: LOADING"
        ' Repaints now so the LOADING text is visible during the query and row building.
        Me.Refresh()

        If Not Data Is Nothing Then
            For x As Integer = 0 To UBound(Data)
                Dim serialNumber As String = Data(x, 0)

                Dim Itm As New ListViewItem(serialNumber)
                ' Source indices are columns of dbConfigPc's result; the order of these Add calls
                ' must match the col enum, because filters, sorting and colouring address subitems
                ' by that enum.
                Itm.SubItems.Add(Data(x, 14))
                Itm.SubItems.Add(Data(x, 56))
                Itm.SubItems.Add(Data(x, 1))
                Itm.SubItems.Add(CDate_(Data(x, 17), "MM/dd/yy"))   'shipped
                Itm.SubItems.Add(CDate_(Data(x, 19), "MM/dd/yy"))   'delivery
                Itm.SubItems.Add(Data(x, 30))
                Itm.SubItems.Add(Data(x, 38))
                Itm.SubItems.Add(Data(x, 11))
                Itm.SubItems.Add(Data(x, 82))
                Itm.SubItems.Add(CDate_(Data(x, 83), "MM/dd/yy"))
                Itm.SubItems.Add(CDate_(Data(x, 84), "MM/dd/yy"))

                'color dates
                Itm.UseItemStyleForSubItems = False
                colorDate(Itm, col.deliverDt)
                colorDate(Itm, col.returnDt)

                ' With a specific status chosen every row is kept here and filterCombo narrows
                ' them; with All only the Hide checkbox can drop rows, and only Complete ones.
                If cmbStatus.Text = "All" Then
                    If Data(x, 82) = "Complete" And ckHide.Checked = False Then
                        itmList.Add(Itm)
                    ElseIf Data(x, 82) <> "Complete" Then
                        itmList.Add(Itm)
                    End If
                Else
                    itmList.Add(Itm)
                End If

            Next
        End If
        LoadList.Clear()
        LoadList.AddRange(itmList)
        applyFilters()

        'Sort Reverse so latest at top
        sortColumn(lastCol, False)   'sort without toggle

        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        lblCount.Text = $"Record Count: {LV1.Items.Count}"

    End Sub

    ''' <summary>
    ''' Colours a date cell: blue by default, red when the date is today or earlier and the job has
    ''' not yet reached that stage, and black for any Complete job. Example: status Printed and
    ''' deliverDt yesterday gives red; status Delivered leaves deliverDt blue but can still make
    ''' returnDt red.
    ''' </summary>
    Private Sub colorDate(ByRef itm As ListViewItem, tCol As col)
        itm.SubItems(tCol).ForeColor = Color.Blue

        Try
            ' Subitem 9 is col.pcStatus; an empty status counts as not yet printed.
            If tCol = col.deliverDt AndAlso (itm.SubItems(9).Text = "" Or itm.SubItems(9).Text = "Printed") Then
                ' Text that CDate cannot parse, such as an empty date, throws and the catch leaves
                ' the cell blue.
                If Not CDate(itm.SubItems(tCol).Text) > Today Then
                    itm.SubItems(tCol).ForeColor = Color.Red
                End If
            End If
            If tCol = col.returnDt AndAlso (itm.SubItems(9).Text = "" Or itm.SubItems(9).Text = "Printed" Or itm.SubItems(9).Text = "Delivered") Then
                If Not CDate(itm.SubItems(tCol).Text) > Today Then
                    itm.SubItems(tCol).ForeColor = Color.Red
                End If
            End If
        Catch ex As Exception
            'dont sweat errors
        End Try
        ' Outside the Try so Complete rows turn black even when the date could not be parsed.
        If itm.SubItems(9).Text = "Complete" Then itm.SubItems(tCol).ForeColor = Color.Black

    End Sub


    Private Sub applyFilters()
        ' Skipped on the first load, where the status box is still All and would not filter
        ' anyway.
        If Not frmLoaded Then Exit Sub
        filterCombo(col.pcStatus, cmbStatus.Text)
    End Sub


    ''' <summary>
    ''' Keeps only LoadList rows whose subitem idx matches Value. All, A or Nothing keep everything;
    ''' NEW keeps rows with an empty status; other values keep rows whose text contains the trimmed
    ''' value, e.g. Print keeps Printed.
    ''' </summary>
    Private Sub filterCombo(idx As Integer, Value As String)

        If Value = "All" Or Value = "A" Or Value Is Nothing Then Exit Sub
        If Value = "NEW" Then Value = ""

        Dim out As New List(Of ListViewItem)
        For Each li As ListViewItem In LoadList
            If li.SubItems(idx).Text = "" And Value = "" Then
                out.Add(li)
            ElseIf (li.SubItems(idx).Text.Contains(Value.Trim) Or li.SubItems(idx).Text = "" And Value = "N") And Value <> "" Then
                out.Add(li)
            End If
        Next
        LoadList = out

    End Sub

    Private Sub listView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column, True)
    End Sub

    ''' <summary>
    ''' Updates the header arrow and reorders LoadList by a selection sort on column, then reloads
    ''' LV1. With toggle, clicking the same column flips direction and a new column starts
    ''' ascending; without toggle the current direction is kept.
    ''' </summary>
    Private Sub sortColumn(column As Integer, toggle As Boolean)
        If Not frmLoaded Then Exit Sub

        '   Determine whether the column is the same as the last column clicked.
        Dim sortUpChar = "^ "
        ' Old markers are stripped before a new one is added so repeated sorts never stack
        ' prefixes on the header text.
        Dim sortUpChar2 = "v "
        'this method avoids bug where resort damages header text
        If lastCol = column Then
            '   Reverse the current sort direction for this column.
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(sortUpChar, "").Replace(sortUpChar2, "")        'remove any header
            If toggle Then asc *= -1
        Else
            '   Set the column number that is to be sorted; default to ascending.
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(sortUpChar, "").Replace(sortUpChar2, "")        'remove any header
            If toggle Then asc = 1
        End If

        If asc > 0 Then
            LV1.Columns(column).Text = sortUpChar2 & LV1.Columns(column).Text
        End If
        If asc < 0 Then
            LV1.Columns(column).Text = sortUpChar & LV1.Columns(column).Text
        End If

        'we already have the list loaded with filters
        'we will do our own sort of the listview items
        '   Get the new sorting order items.
        Dim numberOfColumns As Integer = LoadList.Count
        Dim itmz(numberOfColumns - 1 - 0) As ListViewItem

        ' Each pass scans the remaining items for the smallest value (ascending) or largest
        ' (descending), moves it into itmz and removes it from LoadList. Example ascending on text
        ' b, a, c: pass one picks a, pass two b, pass three c. The strict comparison keeps the
        ' earlier item on ties.
        For i As Integer = 0 To numberOfColumns - 1

            Dim n As Integer = LoadList.Count
            Dim j As Integer = 0
            For h As Integer = 1 To n - 1
                If asc = 1 Then
                    ' Date and qty columns compare by value; other columns compare as text.
                    If compareCells(column, LoadList(h).SubItems(column).Text, LoadList(j).SubItems(column).Text) < 0 Then
                        j = h
                    End If
                Else
                    If compareCells(column, LoadList(h).SubItems(column).Text, LoadList(j).SubItems(column).Text) > 0 Then
                        j = h
                    End If

                End If

            Next

            itmz(i) = LoadList(j)
            LoadList.Remove(itmz(i))

        Next

        LoadList.Clear()
        LoadList.AddRange(itmz)

        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)

        '   Set the column number that is to be sorted; default to ascending.
        lastCol = column

    End Sub

    ''' <summary>
    ''' Returns a negative, zero or positive result like CompareTo. qty and the four date columns go
    ''' to CompareCellValues with a flag saying whether to treat the text as dates; every other
    ''' column uses String.CompareTo, a culture-aware text comparison.
    ''' </summary>
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        Dim isDate As Boolean = column = col.orderDt Or column = col.shipDt Or column = col.deliverDt Or column = col.returnDt
        If column <> col.qty AndAlso Not isDate Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, isDate)
    End Function

    ''' <summary>
    ''' Opens the assembly status dialog for the first selected serial; disposing the default
    ''' instance makes the next double-click get a fresh form.
    ''' </summary>
    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        If LV1.SelectedItems.Count > 0 Then
            frmAssemblyStatus.Serial = LV1.SelectedItems(0).SubItems(col.serial).Text
            frmAssemblyStatus.ShowDialog()
            frmAssemblyStatus.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Only a right click records the hit test and shows the popup menu, so hit always reflects the
    ''' cell the menu was opened on.
    ''' </summary>
    Private Sub LVT_MouseDown(ByVal sender As Object,
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        'https://www.daniweb.com/programming/software-development/code/216335/copy-a-listviewitem-s-subitem-to-the-clipboard-vb-net
        If e.Button = MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            Popup.Show(CType(sender, Control), e.Location)
        End If
    End Sub


    ''' <summary>
    ''' Starts the powder-coat process for a job with an empty status: logs the pick transaction,
    ''' makes a transfer order when needed, sets Printed with planned dates, and prints the powder
    ''' sheet, production sheet and label.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        If LV1.SelectedItems.Count > 0 Then
            If LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "" Then
                Dim poSerial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
                Dim Data() As String = dbConfig(poSerial)
                Dim tid As String = Data(56)
                Dim PN As String = Data(11)
                Dim loc As String = Data(24)
                Dim transferDate As String = calculateDaysBefore(2, Data(27), "")
                Dim PCO = PowderCoatAssembly(poSerial)

                'START power coat status. Prepare for sale & Delivery
                Dim ln As String = CDbl(poSerial) * 100
                Call logTransaction(poSerial, PCO, "A", "01", loc, ln, PCO, tid, "", 0)
                'creating a PCO should create a transfer
                'netsuite 
                'lets see if we can make a transfer order
                If loc <> "01" Then
                    'this means it was ordered from 03 or something and now needs transfered for PC delivery
                    Dim bombom As qeBOM = loadBOM(poSerial)
                    Dim pcBOM As qeBOM = PowderCoatBom(bombom, PN)
                    ' A transfer is created only when the location is not 01 and the part number
                    ' lacks 3RD.
                    If Not PN.Contains("3RD") Then      'dont issue a Transfer Going
                        prepNS(Me)
                        CreatePCTransfer(poSerial, pcBOM, "01", loc, transferDate)

                    End If
                End If

                Dim ship As String = Data(17)        'shipping
                ' Planned dates count from the ship date: 2 and 7 days after, or 10 and 15 when
                ' the part number contains 3RD.
                Dim dptc As String = calculateDaysAfter(2, ship, "")
                Dim deliv As String = calculateDaysAfter(7, ship, "")
                If PN.Contains("3RD") Then
                    dptc = calculateDaysAfter(10, ship, "")
                    deliv = calculateDaysAfter(15, ship, "")
                End If

                dbConfigUpdatePCStatus(poSerial, "Printed", dptc, deliv)
                createPdf(pdfs.Powder, poSerial)
                createPdf(pdfs.Prod, poSerial)
                createPdf(pdfs.pcLabel, poSerial)
                Call logScan(poSerial, PCO, "Powdercoat Process Start/Print")
                loadData()
            Else
                MsgBox("Item already Printed & Prepared for Processing")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only Printed jobs are delivered; jobs already further along fall through to a reload with no
    ''' change, and any other status is refused without a reload.
    ''' </summary>
    Private Sub mnuDeliver_Click(sender As Object, e As EventArgs) Handles mnuDeliver.Click

        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
            If LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Printed" Then
                pcDeliver(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Delivered" Or
                LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Returned" Or
                LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Transferred" Or
                LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Complete" Then
            Else
                MsgBox("Item NOT Printed & Prepared for Processing")
                Exit Sub
            End If

            'refresh the view
            loadData()
        End If

    End Sub

    ''' <summary>
    ''' Logs a B transaction on line key serial*100+1 (123401 for serial 1234), moves both that line
    ''' and the print-time line serial*100 to 01PC, then sets status Delivered.
    ''' </summary>
    Private Sub pcDeliver(serial As String)

        Dim Data() As String = dbConfig(serial)
        Dim tid As String = Data(56)
        Dim PCO = PowderCoatAssembly(serial)

        '01APC comes back, charge up the transfer/Transaction to PC
        'WHEN IT GOES OUT Transfer = delivered
        Dim up As String = CDbl(serial) * 100       'unique transaction line number for unique transaction
        Dim ln As String = CDbl(serial) * 100 + 1
        Call logTransaction(serial, PCO, "B", "01", "PC", ln, "1", tid, "", 0)

        Call dbUpdateTransaction(up, "01PC", tid, "Office")      'update the pick
        Call dbUpdateTransaction(ln, "01PC", tid, "Office")      'update the pick

        dbConfigUpdatePCStatus(serial, "Delivered")
        Call logScan(serial, PCO, "Powdercoat Process Delivered")

    End Sub
    ''' <summary>
    ''' Returns a Delivered job, or delivers and then returns a Printed one. For any status not
    ''' listed, a job whose tid starts with 01 can be marked Complete after confirmation; otherwise
    ''' nothing happens.
    ''' </summary>
    Private Sub mnuReturn_Click(sender As Object, e As EventArgs) Handles mnuReturn.Click

        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
            If LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Delivered" Then
                pcReturn(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Printed" Then
                pcDeliver(serial)
                pcReturn(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Returned" Or
                LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Transferred" Or
                LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Complete" Then
            Else
                MsgBox("Item NOT Printed & Prepared for Processing")
                Dim pfx As String = _Left(LV1.SelectedItems(0).SubItems(col.tid).Text, 2)
                If pfx = "01" Then
                    If MsgBox("Mark Complete Anyway", vbYesNo) = vbYes Then
                        dbConfigUpdatePCStatus(serial, "Complete")
                        Call logScan(serial, "Never Printed", "Powdercoat Process Complete")
                    Else
                        Exit Sub    'go back we are done here    
                    End If
                Else
                    Exit Sub    'go back we are done here    
                End If
            End If

            'refresh the view
            loadData()
        End If

    End Sub

    ''' <summary>
    ''' Moves the pick line serial*100 to 0001, then sets Complete when field 63 of the job record
    ''' is 01 and Returned otherwise, which decides whether a transfer step is still expected.
    ''' </summary>
    Private Sub pcReturn(serial As String)
        Dim Data() As String = dbConfig(serial)
        Dim PCO = PowderCoatAssembly(serial)
        Dim tid As String = Data(56)

        'A does NOT update deliveries
        'order comes back, charge up the transfer/Transaction to PC
        'WHEN IT GOES OUT Transfer = shipped
        Dim up As String = CDbl(serial) * 100       'unique number for pick
        dbUpdateTransaction(up, "0001", tid, "Office")      'update the pick

        If Data(63) = "01" Then
            'order complete
            dbConfigUpdatePCStatus(serial, "Complete")
            Call logScan(serial, PCO, "Powdercoat Process Complete")
        Else
            dbConfigUpdatePCStatus(serial, "Returned")
            Call logScan(serial, PCO, "Powdercoat Process Returned")
        End If

    End Sub

    ''' <summary>
    ''' Runs whichever of deliver, return and transfer the job's current status has not reached yet;
    ''' Transferred and Complete just reload.
    ''' </summary>
    Private Sub mnuTransfer_Click(sender As Object, e As EventArgs) Handles mnuTransfer.Click

        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
            If LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Returned" Then
                pcTransfer(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Delivered" Then
                pcReturn(serial)
                pcTransfer(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Printed" Then
                pcDeliver(serial)
                pcReturn(serial)
                pcTransfer(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Transferred" Or
                LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Complete" Then
            Else
                MsgBox("Item NOT Printed & Prepared for Processing")
                Exit Sub
            End If

            'refresh the view
            loadData()
        End If


    End Sub
    ''' <summary>
    ''' Looks up the outgoing transfer order for the assembly and fulfils it with the key po &amp;
    ''' ref; if that order has no tid the routine exits and the status is left unchanged.
    ''' </summary>
    Private Sub pcTransfer(serial As String)
        Dim Data() As String = dbConfig(serial)
        Dim PCO = PowderCoatAssembly(serial)
        Dim ln As String = CDbl(serial) * 100
        'now we are back, lets find the Transfer Number.  Must be
        Dim tNum() As String = dbGetTransferOrderOut(PCO)
        Dim tid As String = tNum(5)
        Dim po As String = tNum(3)
        Dim ref As String = tNum(4)
        Dim ck As String = po & ref
        If tid = "" Then Exit Sub

        prepNS(Me)
        'FulFillTransferComplete(PONumber As String, lineKey As String, tid As String, OnNS As String, Qty As Integer, tOut() As String, shipComment As String)
        FulFillTransferComplete(PCO, ln, ck, tid, 1, tNum, "")

        'set status back to 02
        dbConfigUpdatePCStatus(serial, "Transferred")
        Call logScan(serial, PCO, "Powdercoat Process Transferred")

    End Sub
    ''' <summary>
    ''' Completes the cycle from any earlier status by chaining the missing steps. For a status not
    ''' listed here, the confirm-to-complete offer is made only when the tid prefix is not 01, the
    ''' reverse of the test in mnuReturn_Click.
    ''' </summary>
    Private Sub mnuReceive_Click(sender As Object, e As EventArgs) Handles mnuReceive.Click

        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
            If LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Transferred" Then
                pcReceive(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Returned" Then
                'ended up not transferring, mark as complete
                TryTransferReceive(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Delivered" Then
                pcReturn(serial)
                TryTransferReceive(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Printed" Then
                pcDeliver(serial)
                pcReturn(serial)
                TryTransferReceive(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.pcStatus).Text = "Complete" Then
            Else
                MsgBox("Item NOT Printed & Prepared for Processing")
                Dim pfx As String = _Left(LV1.SelectedItems(0).SubItems(col.tid).Text, 2)
                If pfx <> "01" Then
                    If MsgBox("Mark Complete Anyway", vbYesNo) = vbYes Then
                        dbConfigUpdatePCStatus(serial, "Complete")
                        Call logScan(serial, "Never Printed", "Powdercoat Process Complete")
                    Else
                        Exit Sub    'go back we are done here    
                    End If
                Else
                    Exit Sub    'go back we are done here    
                End If
            End If

            'refresh the view
            loadData()
        End If

    End Sub

    ''' <summary>
    ''' Looks up a powder-coat transfer for the serial: with none, the job is marked Complete
    ''' directly; with one, it is fulfilled and then received.
    ''' </summary>
    Private Sub TryTransferReceive(serial As String)
        'ended up not transferring, mark as complete
        Dim tid As String = dbPowdercoatTransfer(serial)
        If tid = "" Then
            Dim PCO = PowderCoatAssembly(serial)
            dbConfigUpdatePCStatus(serial, "Complete")
            Call logScan(serial, PCO, "Powdercoat Process Complete")
        Else
            pcTransfer(serial)
            pcReceive(serial)
        End If
    End Sub

    ''' <summary>
    ''' Receives the transfer order found for the assembly, keyed by 00 &amp; ref rather than po
    ''' &amp; ref as in pcTransfer, then sets Complete; an empty tid leaves the status as it was.
    ''' </summary>
    Private Sub pcReceive(serial As String)
        Dim Data() As String = dbConfig(serial)
        Dim PCO = PowderCoatAssembly(serial)
        'now we are back, lets find the Transfer Number.  Must be
        Dim tNum() As String = dbGetTransferOrderOut(PCO)
        Dim up As String = CDbl(serial) * 100       'unique transaction line number for unique transaction
        'now we are back, lets find the Transfer Number.  Must be
        Dim tid As String = tNum(5)
        Dim po As String = tNum(3)
        Dim ref As String = tNum(4)
        Dim ck As String = "00" & ref
        If tid = "" Then Exit Sub

        prepNS(Me)
        'we tried transfer to it, either way we return
        ReceiveTransferComplete(PCO, up, ck, tid, 1, tNum, "")
        'set sessionPc status back to complete
        dbConfigUpdatePCStatus(serial, "Complete")
        Call logScan(serial, PCO, "Powdercoat Process Complete")
    End Sub

    ''' <summary>
    ''' Reprints only the powder sheet; the job's status is not changed.
    ''' </summary>
    Private Sub mnuRePrint_Click(sender As Object, e As EventArgs) Handles mnuRePrint.Click

        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
            Dim PCO = PowderCoatAssembly(serial)

            createPdf(pdfs.Powder, serial)

            Call logScan(serial, PCO, "PC Pick List Reprint")
        End If

    End Sub
    ''' <summary>
    ''' Reprints only the production sheet; the job's status is not changed.
    ''' </summary>
    Private Sub mnuReProd_Click(sender As Object, e As EventArgs) Handles mnuReProd.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
            Dim PCO = PowderCoatAssembly(serial)

            createPdf(pdfs.Prod, serial)

            Call logScan(serial, PCO, "PC Prod Sheet Reprint")
        End If
    End Sub

    ''' <summary>
    ''' Reprints only the powder-coat label; the job's status is not changed.
    ''' </summary>
    Private Sub mnuReLabel_Click(sender As Object, e As EventArgs) Handles mnuReLabel.Click

        If LV1.SelectedItems.Count > 0 Then
            Dim serial As String = LV1.SelectedItems(0).SubItems(col.serial).Text
            Dim PCO = PowderCoatAssembly(serial)

            createPdf(pdfs.pcLabel, serial)

            Call logScan(serial, PCO, "PC Label Reprint")
        End If

    End Sub
    ''' <summary>
    ''' Reads the job and customer records, builds the chosen document and opens the returned path,
    ''' which is also the return value. An unmatched pdf value leaves the path empty.
    ''' </summary>
    Private Function createPdf(pdf As pdfs, serial As String) As String
        Dim Data As String() = dbConfig(serial)
        Dim cust() As String = dbCustomer(Data(4))
        Dim img As System.Drawing.Bitmap = LoadImage(serial)

        Dim id As String = Data(0)
        Dim asm As String = Data(14)
        ' IIf evaluates both branches, so CDate_ runs on field 19 even when field 15 is empty and
        ' the text not ordered is used.
        Dim custPO18 As String = IIf(Data(15) = "", "not ordered", CDate_(Data(19), "M/d/yy"))
        Dim sod As String = Data(20)
        Dim rcpt As String = Data(1) & " Custom Ordering : "
        Dim Qty As String = dbl(Data(35))
        Dim soNumber As String = Data(38)
        Dim shipTo As String = "(" & Data(4) & ") " & Data(30)
        Dim address As String = cust(15)
        Dim cn As String = Data(5)
        Dim ph As String = Data(6)
        Dim prodNote As String = Data(53)
        Dim pcColor As String = Data(55)
        Dim locn As String = Data(11)
        Dim bom As qeBOM = loadBOM(serial)
        ' Powder sheet and label get this BOM narrowed by location; the production sheet gets the
        ' full bom.
        Dim pBom As qeBOM = PowderCoatBom(bom, locn)
        Dim pages As String = ""            'for MultiPage prepped labels
        Select Case pdf
            Case pdfs.Powder
                pages = CreatePowderSheet(id, asm, shipTo, cn, ph, custPO18, sod, locn, img, pBom, rcpt, address)
            Case pdfs.pcLabel
                pages = CreatePCLabel(id, asm, shipTo, cn, ph, custPO18, sod, locn, img, pBom, rcpt, address)
            Case pdfs.Prod
                pages = CreateProdSheet(id, asm, shipTo, cn, ph, custPO18, sod, locn, img, bom, rcpt, prodNote, address, pcColor, False, False)
        End Select
        ' The image is disposed only after every Create call that uses it has returned.
        If img IsNot Nothing Then img.Dispose()
        openLink(pages)
        Return pages
    End Function

    ''' <summary>
    ''' Copies the cell under the last right-click with a trailing space; on the developer's machine
    ''' it is also shown in a message box.
    ''' </summary>
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        'example , to put qty back into clipboard
        'copy ListView subitem cell contents
        If (hit.SubItem IsNot Nothing) Then
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If

    End Sub
    ''' <summary>
    ''' Exports the rows currently in LV1, in their filtered and sorted order, with the header texts
    ''' as the first line.
    ''' </summary>
    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If Not LV1.Items.Count > 0 Then Exit Sub

        'write column list first
        Dim [set] As String = "PC Dashboard Export"
        Dim Header As String = ""
        For col As Integer = 0 To LV1.Columns.Count - 1
            Header &= String.Format("{0}", LV1.Columns(col).Text)
            ' Headers are joined with commas and not quoted, so header text containing a comma
            ' would split into two fields.
            If col < LV1.Columns.Count - 1 Then Header &= ","
        Next
        ' Sized with Columns.Count as the upper bound, so each row has one slot more than there
        ' are columns.
        Dim dataset(LV1.Items.Count - 1, LV1.Columns.Count) As String
        For row As Integer = 0 To LV1.Items.Count - 1
            For col As Integer = 0 To LV1.Columns.Count - 1
                Try
                    dataset(row, col) = LV1.Items(row).SubItems(col).Text
                Catch ex As Exception
                    dataset(row, col) = ""
                End Try
            Next
        Next
        writeCSV([set], Header, dataset, True)
        ' The label is disabled after one export and nothing in this class enables it again.
        lblCSV.Enabled = False
    End Sub

End Class
