''' <summary>
''' Lists records keyed by serial number for the location chosen in cmbLoc and moves each record
''' through the status steps blank, Printed, Ripped/Cut, Transferred and Complete. loadData fetches
''' rows from dbConfigRipped and builds one ListViewItem per row into the shared LoadList field.
''' applyFilters then narrows that list by the status combo, and sortColumn orders it before LV1 is
''' refilled. Context-menu handlers act on the first selected row: they run ripCut, ripTransfer and
''' ripReceive in order starting from the row's current status, write the new status and a scan log,
''' then reload. frmLoaded becomes True only after the first load in Shown, and filtering and
''' sorting are skipped until then.
''' </summary>
Public Class frmRipped
    Dim rptData(,) As String
    Private hit As ListViewHitTestInfo
    Public Enum col
        serial
        tid
        qty
        product
        orderDt
        shipDt
        customer
        soNumber
        ripDue
        status
        statusDt
    End Enum
    Private frmLoaded As Boolean
    ''' <summary>
    ''' Working copy of the rows shown in LV1; filterCombo replaces it and sortColumn reorders it,
    ''' and LV1 is always refilled from it.
    ''' </summary>
    Private LoadList As New List(Of ListViewItem)
    Public _readOnly As Boolean
#Region "Control"
    Private Sub frmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If dev Then Me.BackColor = DevColor
        ' The order-date picker starts 14 days before today, so by default only recent orders are
        ' fetched.
        dtOrder.Value = calculateDaysBefore(14, Today, "")
        cmbStatus.Text = "All"
        ' The last used location is restored from the registry, defaulting to "07"; the Closing
        ' handler writes it back.
        cmbLoc.Text = readReg("QE_RIPPED_LOC", "07")
    End Sub
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loadData()
        frmLoaded = True
    End Sub
    Private Sub frmRipped_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        writeReg("QE_RIPPED_LOC", cmbLoc.Text)
    End Sub
#End Region
#Region "Load Data"

    Private Sub cmbLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged
        ' The transfer menu is offered only for location "07", the only location for which
        ' mnuPrint creates a transfer.
        mnuTransfer.Visible = cmbLoc.Text = "07"
        ' Unlike the shared handler below, this one has no frmLoaded check, so a location change
        ' reloads at once.
        loadData()
    End Sub
    Private Sub _ValueChanged(sender As Object, e As EventArgs) Handles ckHide.CheckedChanged, cmbStatus.SelectedIndexChanged, btnRefresh.Click, dtOrder.CloseUp
        ' When ckHide is checked, loadData passes an empty date to dbConfigRipped, so the date
        ' picker is disabled because it would have no effect.
        dtOrder.Enabled = Not ckHide.Checked
        ' The frmLoaded guard stops the event storm raised while Load sets the controls from
        ' reloading before the form is shown.
        If frmLoaded Then loadData()
    End Sub
    Private Sub loadData()
        Dim values(,) As String = New String(-1, -1) {}

        If ckHide.Checked Then
            values = dbConfigRipped(cmbLoc.Text, "")
        Else
            values = dbConfigRipped(cmbLoc.Text, dtOrder.Text)
        End If

        LV1.Items.Clear()
        Dim LoadList As New List(Of ListViewItem)
        lblCount.Text = "Record Count: LOADING"
        ' Repaints now so the "LOADING" text is visible while the rows are built.
        Refresh()
        If Not values Is Nothing Then
            ' UBound returns the upper bound of the first dimension, so i walks every row of the
            ' 2-D result.
            For i As Integer = 0 To UBound(values)
                Dim serial As String = values(i, 0)
                Dim item As New ListViewItem(serial)
                item.SubItems.Add(values(i, 14))
                item.SubItems.Add(values(i, 56))
                item.SubItems.Add(values(i, 1))
                item.SubItems.Add(CDate_(values(i, 17), "MM/dd/yy"))
                item.SubItems.Add(CDate_(values(i, 19), "MM/dd/yy"))
                item.SubItems.Add(values(i, 30))
                item.SubItems.Add(values(i, 38))
                ' The rip-due column is two days before the ship date in field 19; for example, a
                ' ship date of 3/10 gives a due date of 3/8.
                item.SubItems.Add(calculateDaysBefore(2, values(i, 19), ""))
                item.SubItems.Add(values(i, 87))
                item.SubItems.Add(values(i, 88))

                ' This must be False, or the per-cell colours set below would be replaced by the
                ' item's own style.
                item.UseItemStyleForSubItems = False

                If values(i, 33) = "1" Then item.SubItems(col.tid).ForeColor = Color.Red
                If values(i, 33) = "5" Then item.SubItems(col.tid).ForeColor = Color.Purple

                ' Overdue rip dates, meaning those earlier than today, are shown in red.
                If castDate(item.SubItems(col.ripDue).Text) < Today Then
                    item.SubItems(col.ripDue).ForeColor = Color.Red
                End If

                ' With the status combo on "All", a row is kept if field 64 is "Y" and hide is
                ' off, and otherwise only if its status is not "Complete". For example, a
                ' "Complete" row is dropped when hide is checked. Any other status choice keeps
                ' every row here and leaves the narrowing to filterCombo.
                If cmbStatus.Text = "All" Then
                    If values(i, 64) = "Y" And Not ckHide.Checked Then
                        LoadList.Add(item)
                    Else
                        If values(i, 87) <> "Complete" Then LoadList.Add(item)
                    End If
                Else
                    LoadList.Add(item)
                End If


            Next
        End If
        ' The rows are built in a local list of the same name, then copied into the field, because
        ' applyFilters and sortColumn work on the field.
        Me.LoadList.Clear()
        Me.LoadList.AddRange(LoadList)
        applyFilters()
        sortColumn(lastCol, False)
        ' LV1 is refilled here as well, because sortColumn exits early before the first load
        ' completes and then leaves LV1 empty.
        LV1.Items.Clear()
        LV1.Items.AddRange(Me.LoadList.ToArray)
        lblCount.Text = String.Format("Record Count: {0}", LV1.Items.Count)
    End Sub
    Private Sub applyFilters()
        ' The first load in Shown runs before frmLoaded is set, so the status filter is not
        ' applied on that pass.
        If Not frmLoaded Then Exit Sub
        filterCombo(col.status, cmbStatus.Text)
    End Sub
    Private Sub filterCombo(idx As Integer, value As String)
        ' "All" and "A" mean no filtering. "NEW" is turned into an empty value, which keeps only
        ' rows with an empty cell.
        If value = "All" Or value = "A" Then Exit Sub
        If value Is Nothing Then Exit Sub

        If value = "NEW" Then value = ""
        Dim newList As New List(Of ListViewItem)
        For Each X In LoadList
            If X.SubItems(idx).Text = "" And value = "" Then
                newList.Add(X)
            ElseIf (X.SubItems(idx).Text.Contains(value.Trim) Or X.SubItems(idx).Text = "" And value = "N") And value <> "" Then
                newList.Add(X)
            End If
        Next
        LoadList = newList
    End Sub

    Private Sub listView1_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column, True)
    End Sub
    Dim lastCol As Integer = 5
    Dim asc As Integer = 1
    ''' <summary>
    ''' Sorts LoadList in place with a selection sort and redraws LV1. Date and qty columns compare
    ''' by value, other columns as text. With toggle False (the call from loadData) the current
    ''' direction is kept.
    ''' </summary>
    Private Sub sortColumn(column As Integer, toggle As Boolean)
        ' Before the first load completes this does nothing, so neither the header marker nor
        ' lastCol changes.
        If Not frmLoaded Then Exit Sub
        Dim Appape As String = "^ "
        Dim vee As String = "v "
        If lastCol = column Then
            ' The old "^ " or "v " marker is stripped before a new one is added, so repeated sorts
            ' never stack prefixes on the header.
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(Appape, "").Replace(vee, "")
            ' Clicking the same column reverses the direction, while clicking a new column starts
            ' ascending again.
            If toggle Then asc *= -1
        Else
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(Appape, "").Replace(vee, "")
            If toggle Then asc = 1
        End If
        ' "v " marks ascending (asc = 1) and "^ " marks descending.
        If asc > 0 Then LV1.Columns(column).Text = vee + LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = Appape + LV1.Columns(column).Text
        Dim n As Integer = LoadList.Count
        ' When the list is empty, n - 1 is -1, so Items is an empty array and the loop below does
        ' not run.
        Dim Items(n - 1) As ListViewItem
        Dim index As Integer

        ' Each pass scans what is left of LoadList for the smallest value (or the largest when
        ' descending), moves it to Items(i) and removes it. For values 3,1,2 in ascending order,
        ' the passes pick 1, then 2, then 3. Because the comparison is strict, ties keep the
        ' earlier item.
        For i As Integer = 0 To n - 1
            Dim mx As Integer = LoadList.Count
            index = 0
            For j As Integer = 1 To mx - 1
                If asc = 1 Then
                    If compareCells(column, LoadList(j).SubItems(column).Text, LoadList(index).SubItems(column).Text) < 0 Then
                        index = j
                    End If
                Else
                    If compareCells(column, LoadList(j).SubItems(column).Text, LoadList(index).SubItems(column).Text) > 0 Then
                        index = j
                    End If
                End If
            Next
            Items(i) = LoadList(index)
            LoadList.Remove(Items(i))
        Next
        LoadList.Clear()
        LoadList.AddRange(Items)
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        lastCol = column
    End Sub
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        ' The date and quantity columns go to CompareCellValues for a comparison by value; every
        ' other column uses String.CompareTo, a culture-aware text order.
        Dim isDate As Boolean = column = col.orderDt Or column = col.shipDt Or column = col.ripDue Or column = col.statusDt
        If column <> col.qty AndAlso Not isDate Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, isDate)
    End Function
#End Region
#Region "PopUp"
    Private Sub LV1_DoubleClick(sender As Object, e As System.EventArgs) Handles LV1.DoubleClick
        If LV1.SelectedItems.Count > 0 Then
            ' The serial is passed through the shared default instance of frmAssemblyStatus, which
            ' is disposed after the dialog closes.
            frmAssemblyStatus.Serial = LV1.SelectedItems(0).Text
            frmAssemblyStatus.ShowDialog()
            frmAssemblyStatus.Dispose()
        End If
    End Sub
    Private Sub LVT_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The hit test is saved so that mnuCopyCell knows which cell was under the
            ' right-click.
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        If LV1.SelectedItems.Count > 0 Then
            ' Printing is allowed only for a row that has no status yet, meaning it has not been
            ' started.
            If LV1.SelectedItems(0).SubItems(col.status).Text = "" Then
                Dim serial = LV1.SelectedItems(0).SubItems(col.serial).Text
                Dim values As String() = dbConfig(serial)
                Dim custPO As String = values(56)
                Dim product As String = RippedAssembly(serial)
                ' The serial is converted to a number by implicit conversion; for example, serial
                ' "1234" gives 1234*100+10 = 123410.
                Dim transId As String = serial * 100 + 10


                Dim fromLoc As String = "01"
                ' The source location is "01" unless the chosen location is "06".
                If cmbLoc.Text = "06" Then fromLoc = "06"

                ' The cell is updated at once, although the loadData call at the end replaces the
                ' whole list anyway.
                LV1.SelectedItems(0).SubItems(col.status).Text = "Printed"
                logTransaction(serial, product, "A", fromLoc, cmbLoc.Text, transId, product, custPO, "", 0)

                If cmbLoc.Text = "07" Then
                    Dim BOM As qeBOM = loadBOM(serial)
                    Dim RippedBOM As qeBOM = mGlobal.rippedBom(serial, BOM)
                    ' The due date handed to the transfer matches the rip-due column: two days
                    ' before ship date field 19.
                    Dim due As String = calculateDaysBefore(2, values(19), "")
                    prepNS(Me)
                    CreateRipTransfer(serial, RippedBOM, fromLoc, cmbLoc.Text, due)
                End If

                ' The status is stored as Printed before the sheet and label PDFs are created and
                ' opened.
                dbConfigUpdateRipStatus(serial, "Printed")
                'procedures
                createPdf(pdfs.Ripped, serial)
                createPdf(pdfs.RipLabel, serial)

                logScan(serial, product, String.Format("Ripped for {0} Process Start/Print", cmbLoc.Text))
                loadData()
            Else
                MsgBox("Item already Printed & Prepared for Processing")
            End If

        End If
    End Sub
    Private Sub mnuRipped_Click(sender As Object, e As EventArgs) Handles mnuRipped.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial = LV1.SelectedItems(0).SubItems(col.serial).Text
            ' Only a Printed row is cut. Rows already at Ripped/Cut, Transferred or Complete are
            ' simply reloaded, and any other status gets the message and no reload.
            If LV1.SelectedItems(0).SubItems(col.status).Text = "Printed" Then
                ripCut(serial)
            Else
                If Not (LV1.SelectedItems(0).SubItems(col.status).Text = "Ripped/Cut" Or LV1.SelectedItems(0).SubItems(col.status).Text = "Transferred" Or LV1.SelectedItems(0).SubItems(col.status).Text = "Complete") Then
                    MsgBox("Item NOT Printed & Prepared for Processing")
                    Exit Sub
                End If
            End If
            loadData()
        End If
    End Sub
    Private Sub ripCut(serial As String)
        Dim assy As String() = dbGetRIPAssembly(serial)
        Dim product As String = assy(1)
        Dim tranId As String = assy(4)
        Dim mach As String = assy(3)
        ' qty and nqty are the old and incremented values of field 5, and both are written through
        ' dbUpdateTransaction.
        Dim qty As Integer = assy(5)
        Dim nqty As Integer = assy(5) + 1
        Dim millact As String = assy(8)
        Dim mill As String = assy(16)
        ' When the two mill values in fields 8 and 16 compare equal as numbers, nothing is logged
        ' and the status stays unchanged.
        If dbl(millact) = dbl(mill) Then Exit Sub
        logTransaction(serial, product, "B", mach, tranId, nqty, 1, millact, "", 0)
        dbUpdateTransaction(qty, mach & "RP", millact, "Office") 'RIP transaction
        dbUpdateTransaction(nqty, mach & "RP", millact, "Office") 'RIP transaction
        ' Location "07" stops at Ripped/Cut to await a transfer; every other location goes
        ' straight to Complete.
        If cmbLoc.Text = "07" Then
            dbConfigUpdateRipStatus(serial, "Ripped/Cut")
        Else
            dbConfigUpdateRipStatus(serial, "Complete")
        End If
        logScan(serial, product, "Ripped Process Cut")
    End Sub
    Private Sub mnuTransfer_Click(sender As Object, e As EventArgs) Handles mnuTransfer.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial = LV1.SelectedItems(0).SubItems(col.serial).Text
            ' A Printed row runs the cut step first, so one click moves it through both steps.
            If LV1.SelectedItems(0).SubItems(col.status).Text = "Ripped/Cut" Then
                ripTransfer(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.status).Text = "Printed" Then
                ripCut(serial)
                ripTransfer(serial)
            Else
                If Not (LV1.SelectedItems(0).SubItems(col.status).Text = "Transferred" Or LV1.SelectedItems(0).SubItems(col.status).Text = "Complete") Then
                    MsgBox("Item NOT Printed & Prepared for Processing")
                    Exit Sub
                End If
            End If
            loadData()
        End If
    End Sub
    Private Sub ripTransfer(serial As String)
        Dim assy As String() = dbGetRIPAssembly(serial)
        Dim product As String = assy(1)
        Dim mach As String = assy(4)
        ' The transfer is done only when field 4 of the assembly row is "07"; otherwise the status
        ' is left as it is.
        If mach = "07" Then
            Dim qty As String = assy(5)
            Dim values As String() = dbGetTransferOrderOut(product)
            Dim transferOrder As String = values(5)
            Dim location As String = values(3)
            Dim dest As String = values(4)
            ' The transfer location code is the source location joined to the destination from the
            ' transfer-order row.
            Dim touLoc As String = location & dest
            Dim millact As String = values(8)
            Dim mill As String = values(17)
            ' With no transfer order, or with equal mill values in fields 8 and 17, the method
            ' exits and the status stays Ripped/Cut.
            If transferOrder = "" Then Exit Sub

            If dbl(millact) = dbl(mill) Then Exit Sub
            prepNS(Me)
            FulFillTransferComplete(product, qty, touLoc, transferOrder, millact, values, "")
            dbConfigUpdateRipStatus(serial, "Transferred")
            logScan(serial, product, "Ripped Process Transferred")
        End If
    End Sub
    Private Sub mnuComplete_Click(sender As Object, e As EventArgs) Handles mnuComplete.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial = LV1.SelectedItems(0).SubItems(col.serial).Text
            ' Each status runs only the remaining steps; a Printed row goes through cut, transfer
            ' and receive in turn.
            If LV1.SelectedItems(0).SubItems(col.status).Text = "Transferred" Then
                ripReceive(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.status).Text = "Ripped/Cut" Then
                ripTransfer(serial)
                ripReceive(serial)
            ElseIf LV1.SelectedItems(0).SubItems(col.status).Text = "Printed" Then
                ripCut(serial)
                ripTransfer(serial)
                ripReceive(serial)
            Else
                If LV1.SelectedItems(0).SubItems(col.status).Text <> "Complete" Then
                    MsgBox("Item NOT Printed & Prepared for Processing")
                    Dim mach As String = _Left(LV1.SelectedItems(0).SubItems(col.tid).Text, 2)
                    ' For rows not yet started or in another state, a Yes answer forces Complete
                    ' through dbConfigUpdatePCStatus, unless the first two characters of the tid
                    ' are "01". Declining exits without reloading.
                    If mach <> "01" AndAlso MsgBox("Mark Complete Anyway", vbYesNo) = MsgBoxResult.Yes Then
                        dbConfigUpdatePCStatus(serial, "Complete")
                        logScan(serial, "Never Printed", "Ripped Process Complete")
                    Else
                        Exit Sub
                    End If
                End If
            End If
            loadData()
        End If
    End Sub
    Private Sub ripReceive(serial As String)
        Dim assy As String() = dbGetRIPAssembly(serial)
        Dim product As String = assy(1)
        Dim mach As String = assy(4)
        If mach = "07" Then
            Dim qty As String = assy(5)
            Dim values As String() = dbGetTransferOrderOut(product)
            Dim transferOrder As String = values(5)
            Dim location As String = values(4)
            ' The receive destination is "00" followed by the destination location in field 4 of
            ' the transfer-order row.
            Dim dest As String = "00" & location
            Dim millact As String = values(8)
            Dim mill As String = values(18)
            ' These early exits leave the status unchanged, but when field 4 of the assembly row
            ' is not "07" the record is still marked Complete below.
            If transferOrder = "" Then Exit Sub

            If dbl(millact) = dbl(mill) Then Exit Sub
            prepNS(Me)
            ReceiveTransferComplete(product, qty, dest, transferOrder, millact, values, "")

        End If
        dbConfigUpdateRipStatus(serial, "Complete")
        logScan(serial, product, "Ripped Process Complete")
    End Sub
    Private Sub mnuRePrint_Click(sender As Object, e As EventArgs) Handles mnuRePrint.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial = LV1.SelectedItems(0).SubItems(col.serial).Text
            ' Reprints need a started row, because blank status means mnuPrint has not run yet.
            If LV1.SelectedItems(0).SubItems(col.status).Text = "" Then
                MsgBox("Not started yet")
                Exit Sub
            End If
            Dim prod As String = RippedAssembly(serial)

            'procedures
            createPdf(pdfs.Ripped, serial)

            logScan(serial, prod, "Ripped Pick List Reprint")
        End If
    End Sub
    Private Sub mnuReLabel_Click(sender As Object, e As EventArgs) Handles mnuReLabel.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial = LV1.SelectedItems(0).SubItems(col.serial).Text
            If LV1.SelectedItems(0).SubItems(col.status).Text = "" Then
                MsgBox("Not started yet")
                Exit Sub
            End If
            Dim prod As String = RippedAssembly(serial)
            'procedures
            createPdf(pdfs.RipLabel, serial)

            logScan(serial, prod, "Ripped Label Reprint")
        End If
    End Sub
    Private Sub mnuReProd_Click(sender As Object, e As EventArgs) Handles mnuReProd.Click
        If LV1.SelectedItems.Count > 0 Then
            Dim serial = LV1.SelectedItems(0).SubItems(col.serial).Text
            If LV1.SelectedItems(0).SubItems(col.status).Text = "" Then
                MsgBox("Not started yet")
                Exit Sub
            End If
            Dim prod As String = RippedAssembly(serial)

            'procedures
            createPdf(pdfs.Prod, serial)

            logScan(serial, prod, "Ripped Prod Sheet Reprint")
        End If
    End Sub
    Private Function createPdf(pdf As pdfs, serial As String) As String
        Dim values As String() = dbConfig(serial)
        Dim cust As String() = dbCustomer(values(4))
        Dim thumb As Bitmap = LoadImage(serial)
        Dim serialNo As String = values(0)
        Dim prod As String = values(14)
        ' The ship date reads "not ordered" when field 15 is empty, otherwise it is field 19
        ' formatted. IIf evaluates both branches, so CDate_ runs either way.
        Dim shipDate As String = IIf(values(15) = "", "not ordered", CDate_(values(19), "M/d/yy"))
        Dim shipType As String = values(20)
        Dim route As String = values(1) & " Custom Ordering : "
        Dim qty As String = dbl(values(35))
        Dim ref As String = values(38)
        Dim headerNote As String = "(" & values(4) & ") " & values(30)
        Dim custLine As String = cust(15)
        Dim tid As String = values(5)
        Dim po As String = values(6)
        Dim priorityNote As String = values(53)
        Dim barcode As String = values(55)
        Dim ripDueDate As String = values(11)

        Dim BOM As qeBOM = loadBOM(serial)
        ' The ripped sheet and the label use the ripped BOM, while the production sheet below gets
        ' the full BOM.
        Dim RippedBOM As qeBOM = mGlobal.rippedBom(serial, BOM)
        Dim file As String = ""
        If pdf = pdfs.Ripped Then
            'Created required PDF document
            file = CreateRippedSheet(serialNo, prod, headerNote, tid, po, shipDate, shipType, ripDueDate, thumb, RippedBOM, route, custLine)
        ElseIf pdf = pdfs.RipLabel Then
            'Created required PDF document
            file = CreateRipLabel(serialNo, prod, headerNote, tid, po, shipDate, shipType, ripDueDate, thumb, RippedBOM, route, custLine)
        ElseIf pdf = pdfs.Prod Then
            file = CreateProdSheet(serialNo, prod, headerNote, tid, po, shipDate, shipType, ripDueDate, thumb, BOM, route, priorityNote, custLine, barcode, False, False)
        End If
        ' The created file is opened at once and its path returned; for an unhandled pdf kind the
        ' path stays empty.
        openLink(file)
        Return file
    End Function

#End Region
#Region "Events"
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem IsNot Nothing Then
            ' A trailing space is appended to the copied cell text.
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then Beep()
        End If
    End Sub
    Private Sub lblCSV_Click(sender As System.Object, e As System.EventArgs) Handles lblCSV.Click
        If LV1.Items.Count > 0 Then
            Dim ExportNotes As String = "Ripped Dashboard Export"
            Dim header As String = ""
            For i As Integer = 0 To LV1.Columns.Count - 1
                ' The header row uses the column captions, so the current sort marker ("^ " or "v
                ' ") is exported too.
                header += String.Format("{0}", LV1.Columns(i).Text)
                If i < LV1.Columns.Count - 1 Then header += ","
            Next
            Dim values(LV1.Items.Count - 1, LV1.Columns.Count) As String
            For i As Integer = 0 To LV1.Items.Count - 1
                For j As Integer = 0 To LV1.Columns.Count - 1
                    Try
                        ' The Try covers rows with fewer sub-items than columns, which are written
                        ' as empty cells.
                        values(i, j) = LV1.Items(i).SubItems(j).Text
                    Catch ex As Exception
                        values(i, j) = ""
                    End Try
                Next
            Next
            writeCSV(ExportNotes, header, values, True, False)
            ' The link is disabled after one export, and nothing in this form enables it again.
            lblCSV.Enabled = False
        End If
    End Sub

#End Region

End Class
