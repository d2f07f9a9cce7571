Imports System.ComponentModel

Partial Public Class frmMultiSalesOrder
    Inherits System.Windows.Forms.Form

    ' Set by frmMultiConfigOrder before ShowDialog; prices, BOMs and serials share indexes.
    Public prices() As String = {}
    Public thisCust() As String = {}
    Public thisNORREVO As Boolean
    Public thisPO As String = ""
    Public thisBuilder As String = ""
    ''' <summary>
    ''' On load the first and last characters of leadTimes are kept in heavy and fab. leadTimes is
    ''' then replaced by the comma list from BLS, which totalLeadtime rebuilds later from the same
    ''' two values.
    ''' </summary>
    Public leadTimes As String = ""
    Public restrictItemize As Boolean
    Public isThin As Boolean
    Public hasPC As Boolean
    Private SO_NSID As String = ""
    Private soNumber As String = ""
    Private ProjectResults(,) As String = New String(-1, -1) {}
    Private ProjectName As String = ""
    Private StartDt As DateTime
    ''' <summary>
    ''' Stays False until the Shown event, so runETA does nothing while Load sets combo boxes and
    ''' fires their change events.
    ''' </summary>
    Private formLoaded As Boolean
    ''' <summary>
    ''' The entries are strings that totalLeadtime and runETA use as numbers through implicit
    ''' conversion, so each must stay numeric.
    ''' </summary>
    Private leadtime() As String    '0=main, 1=branch, 2=for transfer calculations
    Private heavy As String
    Private fab As String
    ''' <summary>
    ''' Set to True in readBOMs when any part is "CS" and never reset. A later call keeps the flag.
    ''' </summary>
    Private Has3rdPartyHardware As Boolean

    Private Sub tStart()
        StartDt = System.DateTime.Now
        lblT.Text = "0"
        Me.Refresh()
    End Sub
    Private Sub tStop()
        ' Elapsed seconds are rounded to two places, so 1.2345 seconds shows as 1.23.
        lblT.Text = Math.Round(System.DateTime.Now.Subtract(StartDt).TotalSeconds, 2)
    End Sub
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves focus forward like Tab, except in txtShipTo, where line breaks are kept as
        ' part of the address.
        If e.KeyCode = Keys.Enter And Me.ActiveControl.Name <> "txtShipTo" Then
            SelectNextControl(Me.ActiveControl, True, False, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmMultiSalesOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        tPO.Text = thisPO.ToUpper
        tBuilder.Text = thisBuilder
        bld_shp_reason = ""
        Dim custLoc As String = Customer_Location(thisCust)
        ' unitQty is sized to BOMs so that index i matches the same unit in BOMs, prices and
        ' serials.
        ReDim unitQty(UBound(BOMs))
        Dim totalQty As Integer = 0
        For i = 0 To UBound(BOMs)
            unitQty(i) = BOMs(i).Qty
            totalQty += unitQty(i)
        Next
        ' The tracking number is location-first serial-units, for example "03-1234-4".
        tTracking.Text = custLoc & "-" & serials(0) & "-" & totalQty
        txtCustomer.Text = thisCust(0)
        lblCustomer.Text = thisCust(1)
        txtDeliveryDays.Text = thisCust(4)
        txtHolidays.Text = dbReadControlField("Holidays")
        heavy = _Left(leadTimes, 1)
        fab = _Right(leadTimes, 1)
        ' BLS gets the same heavy and fab again in totalLeadtime, this time with the tracking
        ' prefix, so both fields must keep these values.
        leadTimes = BLS(heavy, fab, custLoc)
        leadtime = Split(leadTimes, ",")
        txtLeadTimeDays.Text = leadtime(0)
        ' The tempered panel shows only when the second lead time value is above zero. runETA
        ' computes the glass production and branch dates only then.
        pnlTemper.Visible = CDbl(leadtime(1)) > 0
        ToolTip1.SetToolTip(lblLeadTime, leadTimes)
        If thisNORREVO Then cmbLeadtimeAddon.SelectedIndex = 1
        ' This runs after the NORREVO line, so with both flags set the addon ends on index 3,
        ' which totalLeadtime handles.
        If hasPC Then cmbLeadtimeAddon.SelectedIndex = 3
        lblNS.Text = "NetSuite." & nsServer
        tLoc.Text = buildLocation(_Left(BOMs(0).Name, 3), custLoc)
        ' Transfer is "Y" when the build and tracking prefixes differ. For example, "03" and "06"
        ' give "Y".
        cmbTransfer.Text = IIf(_Left(tLoc.Text, 2) = _Left(tTracking.Text, 2), "N", "Y")
        ' readBOMs runs last so that a powdercoat part can override the addon chosen above.
        readBOMs()
    End Sub

    ''' <summary>
    ''' Fills ItemList: for each unit its parts (column 1 blank) and then the unit's master item
    ''' ("M", price in column 6), and adds up the sales value and the thin and heavy square feet
    ''' that the buckets are checked against.
    ''' </summary>
    Private Sub readBOMs()
        ' ItemList and the totals start from zero on each call, but txtBom is appended to, so a
        ' second call repeats the BOM names.
        ItemList = New List(Of ListViewItem)
        totalVal = 0 : totalSqT = 0 : totalSqH = 0
        For i = 0 To UBound(BOMs)
            Dim conf() As String = dbConfig(serials(i))
            totalVal += dbl(prices(i))
            totalSqH += dbl(conf(46))
            totalSqT += dbl(conf(47))
            For k = 0 To BOMs(i).BomItemCount - 1
                Dim itm As qeBOM = BOMs(i)(k)
                ' The part row quantity is the item quantity times the unit count. For example, 2
                ' per unit with 3 units gives 6.
                ItemList.Add(New ListViewItem(New String() {serials(i), "", i, itm.Qty * unitQty(i), itm.Name, itm.Desc, "", itm.InternalId, ""}))
                For j = 0 To itm.ItemCount - 1
                    If itm(j).Part = "CS" Then Has3rdPartyHardware = True
                    ' A powdercoat part forces the two-week addon and locks the combo box so it
                    ' cannot be lowered.
                    If _Left(itm(j).Desc, 11) = "(Powdercoat" Then
                        cmbLeadtimeAddon.SelectedIndex = 3
                        cmbLeadtimeAddon.Enabled = False
                    End If
                Next
            Next
            ItemList.Add(New ListViewItem(New String() {serials(i), "M", i, unitQty(i), BOMs(i).Name, BOMs(i).Desc, prices(i), BOMs(i).InternalId, ""}))
            txtBom.Text += BOMs(i).Name & vbNewLine
        Next
        LV1.Items.Clear()
        LV1.Items.AddRange(ItemList.ToArray)
        If Has3rdPartyHardware Then cmbAddon1.SelectedIndex = 1
        If hasPC Then cmbAddon2.SelectedIndex = 2
        ' With one operand numeric, VB adds as numbers, so "12" becomes "22".
        If Has3rdPartyHardware Then txtLeadTimeDays.Text += 10
    End Sub

    Private Sub frmMultiSalesOrder_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        formLoaded = True
        ' A customer who cannot submit gets Panel1 hidden, and no NetSuite sync or ETA runs.
        If Not CustomerCanSubmit(thisCust) Then
            Panel1.Visible = False
        Else
            ssEmail.Text = "Serials: " & Join(serials, ", ")
            Me.Refresh()
            tStart()
            prepNS(Me)
            GetCustomer(txtCustomer.Text)
            tStop()
            ' thisCust is read again after the sync, so later positional fields such as 2, 4, 15,
            ' 17 and 19 come from the refreshed record.
            thisCust = dbCustomer(txtCustomer.Text)
            CustAddress = dbCustAddress(txtCustomer.Text)
            For i As Integer = 0 To UBound(CustAddress)
                ' Columns 2, 5, 6 and 7 form the display text. Column 1 holds the internal id that
                ' CustAddressID reads at the same row index.
                cmbShipTo.Items.Add(CustAddress(i, 2) & " - " & CustAddress(i, 5) & " - " & CustAddress(i, 6) & ", " & CustAddress(i, 7))
                ' After the loop the box is enabled only if at least two addresses exist.
                cmbShipTo.Enabled = i > 0
            Next
            ' JOBSITE is offered to admins and to CSRs whose user field 23 is "1".
            If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
                cmbShipTo.Items.Add("JOBSITE")
                cmbShipTo.Enabled = True
            End If
            cmbShipTo.SelectedIndex = 0
            runETA()
            Me.Refresh()
            txtDeliveryDays.Text = thisCust(4)
        End If
        ssName.Text = MyUser(3)
        ssRole.Text = Role_toString(CInt(MyUser(4)))
        ssLocation.Text = MyUser(5)
    End Sub

    ''' <summary>
    ''' The lead time starts from the days box, then priority and addon adjust it. For example, 10
    ''' days with addon 3 and leadtime(0) of 4 gives 10 + (14 - 4) = 20.
    ''' </summary>
    Private Function totalLeadtime() As Integer
        leadTimes = BLS(heavy, fab, _Left(tTracking.Text, 2))
        leadtime = Split(leadTimes, ",")
        Dim totalLead As Integer = txtLeadTimeDays.Text
        If cmbPriority.SelectedIndex = 1 Then 'full/rush order
            ' Rush takes two days off only when the total is 4 or more, so 3 stays 3 and 5 becomes
            ' 3.
            If Not totalLead < 4 Then totalLead = totalLead - 2
        ElseIf cmbPriority.SelectedIndex = 2 Then ' days
            totalLead = totalLead + 5
        ElseIf cmbPriority.SelectedIndex = 3 Then ' in stock
            ' In stock changes only leadtime(0), which moves the glass production date and the
            ' powdercoat offset, not the returned total.
            leadtime(0) -= 1
        End If
        If cmbLeadtimeAddon.SelectedIndex = 1 Then '1 day
            totalLead += 1
            leadtime(0) += 1
        ElseIf cmbLeadtimeAddon.SelectedIndex = 2 Then '2 days
            totalLead += 2
        ElseIf cmbLeadtimeAddon.SelectedIndex = 3 Then '2 weeks powercoat
            totalLead += (14 - (leadtime(0)))
        End If
        Return totalLead
    End Function

    Private Function pastCutOff() As Boolean   'is the order date today and past the cut off time?
        ' An order date after today is never past the cut-off. Today or any earlier date is past
        ' it from 11:00 on.
        If dtOrderDate.Value.Date > Today Then Return False
        Return Now.Hour >= 11
    End Function

    Private Function isTransfer() As Boolean
        Return cmbTransfer.Text = "Y"
    End Function

    ''' <summary>
    ''' The same dates as frmSalesOrder's: ETA from the order date and lead time, then the
    ''' transfer, glass production and branch delivery dates before it, and the buckets.
    ''' </summary>
    Private Sub runETA()
        Try
            If formLoaded Then
                btnImport.Enabled = True
                Dim tLead As Integer = totalLeadtime()
                Dim docDate = dtOrderDate.Value
                ' Each of these two lines pushes the start by one day through calculateDaysAfter,
                ' so a late order with heavy "S" or blank starts two days later.
                If pastCutOff() Then docDate = calculateDaysAfter(1, docDate, "")
                If heavy = "S" Or heavy = "" Then docDate = calculateDaysAfter(1, docDate, "")
                calculateEta(docDate, txtDeliveryDays.Text, tLead, isTransfer(), dtETA.Value)
                dtTransfer.Visible = isTransfer()
                lblTransfer.Visible = isTransfer()
                If isTransfer() Then
                    ' The transfer date is leadtime(2) days before the ETA. Without a transfer it
                    ' equals the ETA.
                    dtTransfer.Value = calculateDaysBefore(leadtime(2), dtETA.Value, "")
                Else
                    dtTransfer.Value = dtETA.Value
                End If
                If pnlTemper.Visible Then
                    dtGlassProd.Value = calculateDaysBefore(leadtime(0), dtETA.Value, "")
                    dtBranchDel.Value = calculateDaysBefore(leadtime(1), dtETA.Value, "")
                End If
                ' RMA orders skip the delivery days check, the glass production check and the
                ' bucket check.
                If ckRMA.Checked Then Exit Sub
                If txtDeliveryDays.Text = "" Then
                    MessageBox.Show("Customer delivery days are Not defined", "Cannot calcualate ETA")
                    btnImport.Enabled = False
                    Exit Sub
                End If
                ' When glass production falls on or before the start date, one day is added and
                ' runETA runs again until it falls after. Each pass turns import off, and the next
                ' pass turns it back on at its start.
                If pnlTemper.Visible AndAlso dtGlassProd.Value <= docDate Then
                    btnImport.Enabled = False
                    txtLeadTimeDays.Text = CInt(txtLeadTimeDays.Text) + 1
                    runETA()
                End If
                checkBuckets()
            End If
        Catch ex As Exception
            btnImport.Enabled = False
            MessageBox.Show(ex.Message, "Cannot calcualate ETA")
        End Try
    End Sub

    Private Sub tracking_lostFocus(sender As Object, e As EventArgs) Handles tTracking.LostFocus
        cmbTransfer.Text = IIf(_Left(tLoc.Text, 2) = _Left(tTracking.Text, 2), "N", "Y")
        temperAt()
        runETA()
    End Sub
    Private Sub tLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tLoc.SelectedIndexChanged
        cmbTransfer.Text = IIf(_Left(tLoc.Text, 2) = _Left(tTracking.Text, 2), "N", "Y")
        temperAt()
        runETA()
    End Sub
    Private Sub temperAt()
        Dim tPV As String = _Left(tLoc.Text, 2)
        ' With no build location chosen, the customer label prefix decides the tooltip.
        If tPV = "" Then tPV = _Left(lblCustomer.Text, 2)
        ' Prefixes "03" and "06" give "Temper at NC", and all others give "Temper at PO".
        ToolTip1.SetToolTip(tLoc, IIf(tPV = "03" Or tPV = "06", "Temper at NC", "Temper at PO"))
    End Sub
    Private Sub btnPlus_Click(sender As Object, e As EventArgs) Handles btnPlus.Click
        txtLeadTimeDays.Text = CInt(txtLeadTimeDays.Text) + 1
        runETA()
    End Sub
    Private Sub btnMinus_Click(sender As Object, e As EventArgs) Handles btnMinus.Click
        Dim r As Integer = CInt(txtLeadTimeDays.Text) - 1
        ' The minus button never goes below zero, but it still reruns the ETA.
        If r >= 0 Then txtLeadTimeDays.Text = r
        runETA()
    End Sub

    Private Sub ckProject_CheckedChanged(sender As Object, e As EventArgs) Handles ckProject.CheckedChanged
        allowDateChange()
        runETA()
        If ckProject.Checked Then
            ' Earlier results are cleared before the dialog opens, so only the latest pick reaches
            ' processProjectResults after the order is created.
            If Programmer() OrElse RoleIsAdmin() OrElse (RoleIsCSR() And MyUser(23) = "1") Then
                ProjectResults = New String(-1, -1) {}
                ProjectName = ""
                frmProjectSelect.thisCust = txtCustomer.Text
                frmProjectSelect.totalQty = unitQty.Sum
                frmProjectSelect.ShowDialog()
                ProjectResults = frmProjectSelect.results
                ProjectName = frmProjectSelect.closeAllName
                frmProjectSelect.Dispose()
            End If
        End If
    End Sub
    Private Sub txt_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tTracking.DoubleClick, tPO.DoubleClick, tBuilder.DoubleClick, txtDeliveryDays.DoubleClick, txtManifest.DoubleClick, txtInternal.DoubleClick, txtRMA.DoubleClick
        ' SelectAll is called late-bound on sender, which works only for the text controls listed
        ' in Handles.
        sender.SelectAll()
    End Sub
    Private Sub dtOrderDate_Validating(sender As Object, e As CancelEventArgs) Handles dtOrderDate.Validating
        ' The window is five days either side of the current time, time of day included.
        If dtOrderDate.Value < Now.AddDays(-5) Or dtOrderDate.Value > Now.AddDays(5) Then
            MsgBox("Order Date needs to be withing 5 days of today", MsgBoxStyle.Critical)
            e.Cancel = True
        End If
    End Sub
End Class
