' Partial form logic that turns a sales order's lead time, priority, add-ons, order date and
' delivery route into an ETA, plus ship-to address filling, RMA lookup and price-override
' approval. Most editing events funnel into runETA, which calls totalLeadtime to rebuild the
' leadtime array and day count, calculateEta to set dtETA, and then derives the transfer,
' glass-production and branch dates from that array. runETA and checkBuckets both add one day to
' txtLeadTimeDays and call runETA again whenever a date is rejected, so they retry until a date is
' accepted. The price handlers share curStatus and newStatus, which the Closing handler and
' btnApprove compare and save into thisOrder(2) for the caller.
Partial Public Class frmSalesOrder
    Inherits System.Windows.Forms.Form

    ' LEAD TIME DECLERATIONS
    Dim searchID As String
    Dim searchTY As searchRType
    ''' <summary>
    ''' Guards runETA so that events raised while the form is still being filled do nothing.
    ''' </summary>
    Dim formLoaded As Boolean
    ''' <summary>
    ''' One row per cmbShipTo entry, indexed by SelectedIndex; fillCustAddress reads columns 3 to 8.
    ''' </summary>
    Dim CustAddress(,) As String
    Dim Has3rdPartyHardware As Boolean
    Public leadTimes As String  'current lead times
    Dim leadtime() As String    '0=main, 1=branch, 2=for transfer calculations, 3=received, 4= TEMPER
    Public thisSerial As Long
    Public thisBOM As qeBOM
    ''' <summary>
    ''' Order fields are read by index: 2 is the status written back on save, 21 and 22 are prices
    ''' used by cmbPrice, and 46 and 47 are passed to the glass bucket checks.
    ''' </summary>
    Public thisOrder() As String
    Public hasPC As Boolean
    ''' <summary>
    ''' When curStatus and newStatus differ, the Closing handler decides whether to submit a price
    ''' request.
    ''' </summary>
    Dim curStatus As ConfigStatus
    Dim newStatus As ConfigStatus
    ''' <summary>
    ''' An "S" or empty value adds one business day to the order date in runETA.
    ''' </summary>
    Dim heavy As String
    Dim fab As String
    ' Set by the configurators before ShowDialog.
    Public thisPO As String = ""
    Public thisBuilder As String = ""
    Public thisPrice As String = ""
    Public thisNORREVO As Boolean
    Public restrictItemize As Boolean
    Public isThin As Boolean
    Public thisVPO As String = ""
    Public thisShipDt As String = ""
    Dim StartDt As DateTime
    Dim SO_NSID As String = ""
    Dim soNumber As String = ""
    Dim ProjectResults(,) As String = New String(-1, -1) {}
    Dim ProjectName As String = ""

    ''' <summary>
    ''' CSRs need an admin's approval for a price more than 5% off the BOM price.
    ''' </summary>
    Private Function restrictZero() As Boolean
        ' Only the role is checked here; the 5% threshold is applied in txtPrice_Validating.
        Return RoleIsCSR()
    End Function

    ''' <summary>
    ''' Rebuilds leadTimes and the leadtime array as a side effect, so runETA can only use
    ''' leadtime(0), (1) and (2) after this runs. Returns the lead days from txtLeadTimeDays,
    ''' adjusted by priority and add-on.
    ''' </summary>
    Private Function totalLeadtime() As Integer
        leadTimes = BLS(heavy, fab, _Left(tTracking.Text, 2))  ''Main Lead Times
        leadtime = Split(leadTimes, ",")
        Dim totalLead As Integer = txtLeadTimeDays.Text
        'add any priority time
        If cmbPriority.SelectedIndex = 1 Then 'full/rush order
            ' A rush order only cuts two days when at least four are set, so the result never
            ' drops below 2 through this step.
            If Not totalLead < 4 Then totalLead = totalLead - 2
        ElseIf cmbPriority.SelectedIndex = 2 Then ' days
            totalLead = totalLead + 5
        ElseIf cmbPriority.SelectedIndex = 3 Then ' in stock
            ' In stock leaves the returned day count alone and only shortens the main lead time
            ' that feeds the glass production date and the powdercoat add-on.
            leadtime(0) -= 1
        End If

        'add any addition TIME
        If cmbLeadtimeAddon.SelectedIndex = 1 Then '1 day
            totalLead += 1
            leadtime(0) += 1
        ElseIf cmbLeadtimeAddon.SelectedIndex = 2 Then '2 days
            totalLead += 2
        ElseIf cmbLeadtimeAddon.SelectedIndex = 3 Then '2 weeks powercoat
            If _Left(tTracking.Text, 2) = "01" Or _Left(tTracking.Text, 2) = "07" Then
                ' Tops the lead time up to a 14-day total; for example, a main lead time of "4"
                ' adds 10 days. Both tracking branches compute the same amount.
                totalLead += (14 - (leadtime(0)))    'for US15-Cold Formed Doors and 'US16-Door Frame minimum 10 business day (2 weeks)
            Else
                totalLead += (14 - (leadtime(0)))
            End If
        End If
        Return totalLead
    End Function

    Private Function pastCutOff() As Boolean   'is the order date today and past the cut off time?
        ' Any order date that is not after today counts as same-day, so the 11:00 check applies.
        If dtOrderDate.Value.Date > Today Then
            Return False
        Else
            Dim hour As Integer = Now.Hour
            ' Uses the local clock; 10:59 returns False and 11:00 returns True.
            If hour >= 11 Then    '11am
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Private Sub runETA()
        Try
            If formLoaded Then
                ' Turned back on at the start; every failure path below turns it off again.
                btnImport.Enabled = True    'when this function is called then the eta or components have been changed so re-enable import button
                Dim tLead As Integer = totalLeadtime()
                ' Shifted by up to two business days before it becomes the ETA start and the floor
                ' for the glass production date.
                Dim docDate = dtOrderDate.Value
                'CHECK IF ORDER DATE IS PAST OR NOT CUTOFF TIME
                If pastCutOff() Then
                    docDate = calculateDaysAfter(1, docDate, "") 'ADD 1 BUSINESS DAY
                End If
                'adjust lead times (assume that HVL/fab will be ready 1 day early, now just adjust the ship out date)
                If heavy = "S" Or heavy = "" Then
                    docDate = calculateDaysAfter(1, docDate, "") 'ADD 1 BUSINESS DAY IF HVL unless no hvl
                End If

                ' dtETA.Value is passed in and is expected to be set by this call; everything
                ' below reads dtETA.Value.
                calculateEta(docDate, txtDeliveryDays.Text, tLead, isTransfer(), dtETA.Value)

                'CHECK IS TRANSFER ORDER
                If cmbTransfer.Text = "Y" Then
                    dtTransfer.Visible = True
                    lblTransfer.Visible = True
                    ' A transfer ships leadtime(2) business days before the ETA. Without a
                    ' transfer the date just mirrors the ETA.
                    dtTransfer.Value = calculateDaysBefore(leadtime(2), dtETA.Value, "")
                Else
                    dtTransfer.Visible = False
                    lblTransfer.Visible = False
                    dtTransfer.Value = dtETA.Value
                End If

                If pnlTemper.Visible Then
                    ' Temper orders count back from the ETA: glass production by the main lead
                    ' time, branch delivery by leadtime(1).
                    dtGlassProd.Value = calculateDaysBefore(leadtime(0), dtETA.Value, "")
                    dtBranchDel.Value = calculateDaysBefore(leadtime(1), dtETA.Value, "")
                End If

                ' RMA dates are entered by hand, so route and bucket checks are skipped.
                If ckRMA.Checked Then Exit Sub  'if rma date is by df nt sales
                If txtDeliveryDays.Text = "" Then
                    MessageBox.Show("Customer delivery days are Not defined", "Cannot calcualate ETA")
                    btnImport.Enabled = False
                    Exit Sub
                End If
                If pnlTemper.Visible Then
                    ' Glass production cannot fall on or before the start date, so one lead day is
                    ' added and the whole ETA is recomputed; this repeats until the date is later.
                    If dtGlassProd.Value <= docDate Then
                        btnImport.Enabled = False
                        txtLeadTimeDays.Text = CInt(txtLeadTimeDays.Text) + 1
                        runETA()
                    End If
                End If

                checkBuckets()
            End If
        Catch ex As Exception
            btnImport.Enabled = False
            MessageBox.Show(ex.Message, "Cannot calcualate ETA")
        End Try
    End Sub

    Private Sub checkBuckets()
        'bucket check
        If tLoc.Text = "" Then Exit Sub
        Dim estTrack As String = _Left(tTracking.Text, 2)
        Dim salesOver, salesFullBucket, gpOver, gpFullBucket, tdOver, tdFullBucket As Boolean

        ' Each bucket check is switched on separately through a control field; a check that is off
        ' leaves its flag False.
        If dbReadControlField("BucketVAL_on") = "Y" Then
            Dim sPrice As String = txtPrice.Text
            salesFullBucket = bucket_Sales_Full(dtETA.Value, estTrack, sPrice)    'Sales Full Bucket
        End If

        If pnlTemper.Visible Then
            ' The temper and heavy values come from the order fields and are passed to the glass
            ' bucket checks, one call each with "T" and "H".
            Dim gpTemper As String = thisOrder(47)
            Dim gpHeavy As String = thisOrder(46)

            If dbReadControlField("BucketGP_on") = "Y" Then
                Dim gpDate As String = dtGlassProd.Value
                gpOver = bucket_GP_Full(gpDate, estTrack, "T", gpTemper)        'GP Full Bucket for Temper
                gpFullBucket = bucket_GP_Full(gpDate, estTrack, "H", gpHeavy)        'GP Full Bucket for Heavy
            End If

            If dbReadControlField("BucketTD_on") = "Y" Then
                ' The temper bucket is checked one business day before branch delivery.
                Dim tempDate As String = calculateDaysBefore(1, dtBranchDel.Value, "")
                tdOver = bucket_TD_Full(tempDate, estTrack, "T", gpTemper)    'TD Full Bucket for Temper
                tdFullBucket = bucket_TD_Full(tempDate, estTrack, "H", gpHeavy)    'TD Full Bucket for Heavy
            End If
        End If

        ' One message is shown for the first full bucket in this order, then a day is added and
        ' the ETA recomputed, which moves each date a day later until no bucket is full.
        If salesOver Or salesFullBucket Or gpOver Or gpFullBucket Or tdOver Or tdFullBucket Then
            If salesOver Then
                MessageBox.Show("Ship Date Is Full", "Ship Date")
            ElseIf salesFullBucket Then
                MessageBox.Show("Ship Date Sales Bucket Is Full", "Ship Date")
            ElseIf gpOver Or gpFullBucket Then
                MessageBox.Show("Glass Production Date Bucket Is Full", "Glass Production Date")
            ElseIf tdOver Or tdFullBucket Then
                MessageBox.Show("Glass Temper Date Bucket Is Full", "Glass Temper Date")
            End If
            btnImport.Enabled = False
            txtLeadTimeDays.Text = CInt(txtLeadTimeDays.Text) + 1
            runETA()
        End If
    End Sub

    Private Sub fillCustAddress()
        ' Must be a valid row of CustAddress; the JOBSITE entry skips the array entirely.
        Dim t As Integer = cmbShipTo.SelectedIndex
        If cmbShipTo.Text = "JOBSITE" Then
            txtShipTo.ReadOnly = False
            txtShipTo.Text = "ENTER DELIVERY ADDRESS"
            ' The delivery charge fields are only shown here, never hidden, so they stay visible
            ' if they were already shown.
            If Not NoJobsiteDeliveryCharge(txtCustomer.Text) Then
                lblDelCh.Visible = True
                txtDelCh.Visible = True
            End If
        Else
            txtShipTo.ReadOnly = True
            txtShipTo.Text = CustAddress(t, 3) & vbNewLine
            ' The second address line is only added when it is not empty, so no blank line
            ' appears.
            txtShipTo.Text += IIf(CustAddress(t, 4) <> "", CustAddress(t, 4) & vbNewLine, "")
            txtShipTo.Text += CustAddress(t, 6) & " " & CustAddress(t, 7) & " " & CustAddress(t, 8)
            ' A saved address flagged JOBSITE in column 5 gets the same delivery charge handling
            ' as the JOBSITE entry.
            If CustAddress(t, 5).ToUpper = "JOBSITE" Then
                If Not NoJobsiteDeliveryCharge(txtCustomer.Text) Then
                    lblDelCh.Visible = True
                    txtDelCh.Visible = True
                End If
            Else
                lblDelCh.Visible = False
                txtDelCh.Visible = False
                txtDelCh.Text = ""
            End If
        End If
    End Sub

    Private Sub readBOM()
        ' Nothing is read when no BOM was passed in before ShowDialog.
        If thisBOM Is Nothing Then Exit Sub
        UnitQty = thisBOM.Qty
        With thisBOM
            Dim i As Integer
            Dim j As Integer
            For i = 0 To .BomItemCount - 1
                txtBom.Text += .Item(i).Name & vbNewLine
                For j = 0 To .Item(i).ItemCount - 1
                    ' Has3rdPartyHardware is never cleared here, so a True from an earlier call
                    ' remains.
                    If .Item(i).Item(j).Part = "CS" Then Has3rdPartyHardware = True
                    ' A powdercoat item forces the 2-week add-on and locks the combo so it cannot
                    ' be removed.
                    If _Left(.Item(i).Item(j).Desc, 11) = "(Powdercoat" Then
                        cmbLeadtimeAddon.SelectedIndex = 3
                        cmbLeadtimeAddon.Enabled = False
                    End If
                Next
            Next
            txtBom.Text += .Name
            tItemMaster.Text = thisBOM.Name
            tDescription.Text = thisBOM.Desc
            If Has3rdPartyHardware Then cmbAddon1.SelectedIndex = 1
            If hasPC Then cmbAddon2.SelectedIndex = 2
            ' Adds 10 to the number in the text box; for example, "5" becomes 15.
            If Has3rdPartyHardware Then txtLeadTimeDays.Text += 10
        End With
    End Sub

    Private Sub txtDeliveryDays_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDeliveryDays.Validating
        ' Route letters are upper case only; "mwf" is rejected.
        Dim allowedVal As String = "MTWRF"
        If InStr(sender.text, " ") Then
            MsgBox("No spaces allowed in Route") : e.Cancel = True : Exit Sub
        ElseIf CheckInvalidInput(sender.text, allowedVal) = False Then
            MsgBox("Invalid character in Route (MTWRF)") : e.Cancel = True : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every character is in allowedChars and stops at the first one that is
    ''' not: "MWF" gives True, "MWX" gives False at X. An empty string gives False, so an empty
    ''' route gets the invalid character message.
    ''' </summary>
    Private Shared Function CheckInvalidInput(ByVal stringToCheck As String, ByVal allowedChars As String) As Boolean
        Dim allowed As Boolean
        For i As Integer = 0 To stringToCheck.Length - 1
            'If it's invalid, break & return false
            allowed = False
            For j As Integer = 0 To allowedChars.Length - 1
                If stringToCheck.Chars(i) = allowedChars.Chars(j) Then
                    allowed = True
                    Exit For
                End If
            Next

            If allowed = False Then
                Exit For
            End If
        Next
        Return allowed
    End Function

    Private Sub txtDeliveryDays_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeliveryDays.Validated
        runETA()
    End Sub


    ''' <summary>
    ''' Each of these inputs changes the lead time or start date, so all of them rerun the ETA.
    ''' </summary>
    Private Sub cmbTransfer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLeadtimeAddon.SelectedIndexChanged, cmbPriority.SelectedIndexChanged, dtOrderDate.TextChanged, cmbTransfer.SelectedIndexChanged, txtLeadTimeDays.Validated
        runETA()
    End Sub

    Private Sub cmbShipTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbShipTo.SelectedIndexChanged
        fillCustAddress()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Keeps the caret at the end and repaints at once, so text added while work is running
        ' shows up right away.
        TextBox1.SelectionStart = TextBox1.Text.Length
        TextBox1.ScrollToCaret()
        TextBox1.Refresh()
        Me.Refresh()
    End Sub

    Private Sub ckRMA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckRMA.CheckedChanged
        lblRMA.Visible = ckRMA.Checked
        txtRMA.Visible = ckRMA.Checked
        RMA_id.Visible = ckRMA.Checked
        ' Any earlier RMA match is dropped whenever the box is toggled.
        RMA_id.Text = ""
        txtRMA.Focus()
        ' Checking RMA lets the user edit the dates, and runETA then skips its checks.
        allowDateChange()
        runETA()
    End Sub

    Private Sub txtRMA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRMA.Validated
        RMA_id.Text = ""
        If txtRMA.Text <> "" Then
            SearchRMA_Transaction(txtRMA.Text)
            If searchID <> "" And searchTY = searchRType.RMA Then RMA_id.Text = searchID
            ' A failed lookup clears the entry so an invalid RMA number cannot stay in the box.
            If RMA_id.Text = "" Then MsgBox("Return Autorization " & txtRMA.Text & " Not found for this customer", MsgBoxStyle.Critical, "Invalid RMA") : txtRMA.Text = ""
        End If
    End Sub

    Private Sub cmbPrice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrice.SelectedIndexChanged
        ' Index 0 locks the price to the BOM price and enables import. Any other index fills in a
        ' suggested price and opens the box for editing.
        If cmbPrice.SelectedIndex > 0 Then
            If cmbPrice.SelectedIndex = 3 Then    'In stock
                txtPrice.Text = 0
            ElseIf thisOrder(21) <> "" And curStatus = ConfigStatus.Quoted Then    'sales price
                txtPrice.Text = thisOrder(21)
            ElseIf thisOrder(22) <> "" And (curStatus = ConfigStatus.priceRequest Or curStatus = ConfigStatus.priceApprove) Then    'discount price
                txtPrice.Text = thisOrder(22)
            Else
                txtPrice.Text = lblPrice.Text
            End If
            txtPrice.Enabled = True
            txtPrice.Focus()
        Else
            txtPrice.Text = lblPrice.Text
            txtPrice.Enabled = False
            btnImport.Enabled = True
        End If
        toolTipPercentage()
        allowDateChange()
    End Sub

    Private Sub allowDateChange()
        ' Dates can be set by hand only for an in-stock price, an RMA or a project; otherwise they
        ' come from runETA.
        Dim en As Boolean = (cmbPrice.SelectedIndex = 3 Or ckRMA.Checked = True Or ckProject.Checked = True)
        dtETA.Enabled = en
        dtTransfer.Enabled = en
        dtGlassProd.Enabled = en
        dtBranchDel.Enabled = en
        lblRmaNote.Visible = (cmbPrice.SelectedIndex = 3 Or ckRMA.Checked = True)
        txtRmaNote.Visible = (cmbPrice.SelectedIndex = 3 Or ckRMA.Checked = True)
    End Sub

    Private Sub txtPrice_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrice.Validating
        If Not IsNumeric(txtPrice.Text) Then
            MsgBox("Enter price as a numberic value") : e.Cancel = True : Exit Sub
        Else
            txtPrice.Text = dbl(txtPrice.Text)
        End If
        ' The difference is absolute, so going above the BOM price counts too. With a BOM price of
        ' 100, a price of 94 or 106 is 6% and needs approval from a CSR, while 96 is 4% and does
        ' not.
        Dim percDiff As Single = Math.Abs(((dbl(lblPrice.Text) - dbl(txtPrice.Text)) / dbl(lblPrice.Text)) * 100)
        If restrictZero() And (percDiff > 5) Then
            btnImport.Enabled = False
            newStatus = ConfigStatus.priceRequest
            MsgBox("This price will require managers approval!")
        Else
            btnImport.Enabled = True
            ' Dropping back within 5% sets newStatus to curStatus again, so the Closing handler
            ' does not submit a request.
            newStatus = curStatus
        End If
        toolTipPercentage()
    End Sub

    Private Sub frmSalesOrder_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Only a CSR who has entered a price more than 5% away is asked. The status is written
        ' into thisOrder(2) so the caller sees it after ShowDialog.
        If curStatus <> newStatus And newStatus = ConfigStatus.priceRequest And restrictZero() Then
            If MsgBox("Request this price to be approved by an Admin", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                dbConfigPrice(thisSerial, newStatus, lblPrice.Text, txtPrice.Text, cmbPrice.SelectedIndex)
                thisOrder(2) = newStatus
            End If
        End If
    End Sub

    Public Sub toolTipPercentage()
        Try
            ' Signed, unlike the approval check: with a BOM price of 100 and a price of 90 it
            ' shows 10; a higher price shows a negative figure. Any failure parsing or dividing
            ' clears the tooltip.
            Dim percDiff As Single = ((dbl(lblPrice.Text) - dbl(txtPrice.Text)) / dbl(lblPrice.Text)) * 100
            ToolTip1.SetToolTip(txtPrice, CStr(Math.Round(percDiff, 2)) & "% less than net bom price")
        Catch ex As Exception
            ToolTip1.SetToolTip(txtPrice, "")
        End Try

    End Sub
    Private Sub btnApprove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApprove.Click
        If MsgBox("Are you sure you want to approve this price change request?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            newStatus = ConfigStatus.priceApprove
            ' The approval is saved and the new status stored in thisOrder(2) before the form
            ' closes, so the Closing handler's request path does not apply.
            dbConfigPriceApprove(thisSerial, newStatus, lblPrice.Text, txtPrice.Text, cmbPrice.SelectedIndex)
            thisOrder(2) = newStatus
            Me.Close()
        End If
    End Sub

End Class
