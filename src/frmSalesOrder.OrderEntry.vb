' Turns a configured order on this form into records sent through the web service behind
' myService, then records the outcome locally. SearchBasic looks up one item id and leaves what it
' found in searchID, searchTY and, for a return authorization, RMA_id. addAssemblyItem builds an
' assembly from a qeBOM and leaves its new internal id in searchID. ProcessSalesOrder builds a
' sales order from the form's controls, sends it, and on success hands over to SO_Complete, which
' writes the order to the local database and updates the form's shared fields. Each remote write
' opens the service and logs in before the call, and is tried up to three times when the call
' throws.
Imports QE_Creator.com.netsuite.webservices

Partial Public Class frmSalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports each returned record in TextBox1. On return, searchID holds the internal id of the
    ''' last recognised record in the list, or "" when none was recognised, and searchTY holds that
    ''' record's kind. searchTY stays assembly when nothing was recognised.
    ''' </summary>
    Private Sub SearchBasic(nskey As String)
        ' compose search basic object
        searchID = ""
        searchTY = searchRType.assembly
        Dim search = New ItemSearchBasic
        With search
            .itemId = New SearchStringField
            With .itemId
                .[operator] = SearchStringFieldOperator.[is]
                ' The generated proxy sends a value only when its Specified flag is set, so
                ' without this line the operator would not reach the request.
                .operatorSpecified = True
                .searchValue = nskey
            End With
        End With

        ' The service is opened and logged in before every call, so this method does not depend on
        ' an earlier session.
        OpenNS()
        LoginNetSuite()
        Dim results As SearchResult = myService.search(search)
        'display search results
        If results.status.isSuccess = True Then
            TextBox1.Text += vbNewLine & nskey
            TextBox1.Text += vbNewLine & "Records Found " & results.totalRecords

            ' When nothing matches, recordList is Nothing and is replaced by an empty array, so
            ' the loop simply runs zero times.
            For Each rec As Record In If(results.recordList, New Record() {})
                ' determine record type for record
                If rec.GetType() Is GetType(AssemblyItem) Then
                    ' print it's info
                    Dim cust As AssemblyItem = DirectCast(rec, AssemblyItem)
                    TextBox1.Text += vbNewLine & cust.internalId & " - assembly item"
                    searchID = cust.internalId
                    searchTY = searchRType.assembly
                End If
                If rec.GetType() Is GetType(InventoryItem) Then
                    ' print it's info
                    Dim cust As InventoryItem = DirectCast(rec, InventoryItem)
                    TextBox1.Text += vbNewLine & cust.internalId & " - inventory item"
                    searchID = cust.internalId
                    searchTY = searchRType.inventory
                End If
                If rec.GetType() Is GetType(Customer) Then
                    ' print it's info
                    Dim cust As Customer = DirectCast(rec, Customer)
                    TextBox1.Text += vbNewLine & cust.internalId & " - customer"
                    searchID = cust.internalId
                    searchTY = searchRType.customer
                End If
                If rec.GetType() Is GetType(ReturnAuthorization) Then
                    ' print it's info
                    Dim cust As ReturnAuthorization = DirectCast(rec, ReturnAuthorization)
                    ' A return authorization is not printed. Its id goes into RMA_id, which
                    ' ProcessSalesOrder later sends as the return reference custom field.
                    RMA_id.Text = cust.internalId
                    searchID = cust.internalId
                    searchTY = searchRType.RMA
                End If
            Next
        Else
            ' On failure the text box is replaced, not appended to, so earlier output is lost.
            TextBox1.Text = GetStatusDetails(results.status, thisSerial)
        End If
    End Sub

    ''' <summary>
    ''' Flattens a qeBOM into the text arguments of the overload below. The quantity is the BOM
    ''' quantity times UnitQty, implicitly turned into text: Qty 2 with UnitQty 5 gives "10". The
    ''' price stays "0" unless masterItem is set.
    ''' </summary>
    Private Sub addAssemblyItem(bom As qeBOM)
        Dim thisqty As String = bom.Qty * UnitQty
        Dim thispart As String = bom.Name
        Dim thisdesc As String = bom.Desc
        Dim partPrice As String = "0"
        Dim thisweight As String = BomWeight(bom)
        Dim thissqft As Single = itemSqFt(bom, thispart)

        ' Starts empty. Each branch re-dimensions it to one row per component, with columns for
        ' internal id, quantity and description.
        Dim thiscomponents(1, -1) As String
        ' For a master item the description comes from tDescription, the quantity is UnitQty
        ' alone, and the row count is BomItemCount. partPrice becomes thisPrice inside the loop,
        ' so it changes only when there is at least one component.
        If masterItem Then
            thisdesc = tDescription.Text
            thisqty = UnitQty
            ReDim thiscomponents(bom.BomItemCount - 1, 2)
            For i As Integer = 0 To bom.BomItemCount - 1
                thiscomponents(i, 0) = bom.Item(i).InternalId
                thiscomponents(i, 1) = bom.Item(i).Qty
                thiscomponents(i, 2) = bom.Item(i).Desc
                partPrice = thisPrice
            Next
        Else
            ' Otherwise ItemCount gives the row count, and the price stays "0".
            ReDim thiscomponents(bom.ItemCount - 1, 2)
            For i As Integer = 0 To bom.ItemCount - 1
                thiscomponents(i, 0) = bom.Item(i).internalId
                thiscomponents(i, 1) = bom.Item(i).Qty
                thiscomponents(i, 2) = bom.Item(i).Desc
            Next
        End If
        TextBox1.Text += vbNewLine & "Add assembly " & thispart
        addAssemblyItem(thisqty, thispart, thisdesc, thisweight, partPrice, thiscomponents, thissqft)
    End Sub

    ''' <summary>
    ''' Builds and adds one AssemblyItem. searchID is cleared first and is set only after a
    ''' successful add, so a caller can read "" as not created.
    ''' </summary>
    Private Sub addAssemblyItem(qty As String, part As String, desc As String, weight As String, netprice As String, components(,) As String, sqft As Single)
        'add assembly item
        searchID = ""

        Dim rec As New AssemblyItem

        ' Fixed internal ids for subsidiary, accounts, tax code and tax schedule. Every assembly
        ' created here gets the same ones.
        Dim recSubsidiaryList As RecordRef() = New RecordRef(0) {}
        recSubsidiaryList(0) = New RecordRef : recSubsidiaryList(0).internalId = "2"
        Dim recCOGSAccount As RecordRef = New RecordRef : recCOGSAccount.internalId = "128"
        Dim recAssetAccount As RecordRef = New RecordRef : recAssetAccount.internalId = "143"
        Dim recSalesTaxCode As RecordRef = New RecordRef : recSalesTaxCode.internalId = "4575"
        Dim recTaxSchedule As RecordRef = New RecordRef : recTaxSchedule.internalId = "1"

        'set up price on this level
        Dim currency As RecordRef = refRecord("1", RecordType.currency)
        ' A single price at one currency and one price level. The text is converted by dbl and
        ' rounded to two places, so "19.987" is sent as 19.99.
        Dim switch As Price() = New Price(0) {}
        switch(0) = New Price
        switch(0).value = Math.Round(dbl(netprice), 2) : switch(0).valueSpecified = True
        Dim type As RecordRef = refRecord("1", RecordType.priceLevel)

        Dim pricing As Pricing() = New Pricing(0) {}
        pricing(0) = New Pricing
        pricing(0).currency = currency
        pricing(0).priceLevel = type
        pricing(0).priceList = switch

        Dim pricingMatrix As PricingMatrix = New PricingMatrix
        pricingMatrix.pricing = pricing
        ' Pricing is not set to replace everything, while the member list below is sent with
        ' replaceAll True as the complete component list.
        pricingMatrix.replaceAll = False

        rec.itemId = part
        rec.displayName = desc
        rec.subsidiaryList = recSubsidiaryList
        rec.includeChildren = True : rec.includeChildrenSpecified = True
        rec.description = desc

        rec.cogsAccount = recCOGSAccount
        rec.assetAccount = recAssetAccount

        rec.salesTaxCode = recSalesTaxCode
        rec.taxSchedule = recTaxSchedule
        rec.weight = weight : rec.weightSpecified = True

        ' Both flags are sent as False explicitly through their Specified partners, not left to
        ' the service's defaults.
        rec.isPhantom = False : rec.isPhantomSpecified = True
        rec.isSpecialWorkOrderItem = False : rec.isSpecialWorkOrderItemSpecified = True

        rec.pricingMatrix = pricingMatrix


        'add components
        Dim memberList As New ItemMemberList
        ' UBound without a dimension argument returns the upper bound of the first dimension, so
        ' three component rows give indexes 0 to 2. Only the id and quantity columns are sent; the
        ' description column is unused here.
        Dim meminfo() As ItemMember = New ItemMember(-1) {}
        ReDim meminfo(UBound(components))
        For cnt As Integer = 0 To UBound(components)
            Dim member As RecordRef = New RecordRef
            member.internalId = components(cnt, 0)
            meminfo(cnt) = New ItemMember
            ' CDbl throws on non-numeric quantity text, which happens before any remote call.
            meminfo(cnt).quantity = CDbl(components(cnt, 1)) : meminfo(cnt).quantitySpecified = True
            meminfo(cnt).item = member
        Next

        memberList.replaceAll = True
        memberList.itemMember = meminfo
        rec.memberList = memberList


        'add record
        Dim Response As New WriteResponse
        ' Up to three attempts. Exit For stops after the first call that returns, even if its
        ' status reports failure; only an exception causes another try. After a third exception
        ' the method returns with searchID still "" and nothing added to TextBox1.
        For z = 1 To 3
            Try
                showStatus(String.Format("Create Assembly :{0}{1}", vbNewLine, part))
                OpenNS()
                LoginNetSuite()
                Response = myService.add(rec)
                Exit For
            Catch ex As Exception
                dbLogError(thisSerial, "Create ASY", String.Format("{0} try:{1} {2}", part, z, ex.Message))
                closeStatus()
                If z = 3 Then Exit Sub
            End Try
        Next
        closeStatus()
        If Response.status.isSuccess = True Then
            ' The new internal id is read from baseRef and logged as a transaction of type "A",
            ' with the quantity and square footage passed in.
            searchID = CType(Response.baseRef, RecordRef).internalId
            TextBox1.Text += vbNewLine & "Assembly Item created successfully" & vbNewLine & "Internal ID=" & searchID
            logTransaction(thisSerial, part, "A", buildAt(tLoc.Text), shipAt(tTracking.Text), searchID, part, qty, "", sqft)
        Else
            TextBox1.Text += vbNewLine & GetStatusDetails(Response.status, thisSerial)
        End If
    End Sub

    ''' <summary>
    ''' Builds a sales order from the form and adds it. A plain success, or an error raised only
    ''' after the order was saved, both lead to SO_Complete. Any other failure shows a message and
    ''' sets createdThis to False.
    ''' </summary>
    Private Sub ProcessSalesOrder()
        'add sales order
        searchID = ""

        ssSO.Text = "Adding SO"
        ' Refresh paints the status label before the blocking remote calls begin.
        Me.Refresh()

        Dim salesOrder As New SalesOrder()

        'part _2
        Dim customerRef As RecordRef = refRecord(txtCustomer.Text, RecordType.customer)
        ' The location comes from the first two characters of the tracking text, mapped through
        ' Location_toLocations.
        Dim locationRef As RecordRef = refRecord(Location_toLocations(_Left(tTracking.Text, 2)), RecordType.location)
        Dim fields = New List(Of CustomFieldRef)
        'part _3
        Dim tracking As StringCustomFieldRef = refStringCustomField("2533", tTracking.Text)
        fields.Add(tracking)
        Dim builder As StringCustomFieldRef = refStringCustomField("1204", tBuilder.Text)
        fields.Add(builder)
        Dim orderdate As DateCustomFieldRef = refDateCustomField("2553", dtOrderDate.Text)
        fields.Add(orderdate)
        ' The two temper dates are sent only when their panel is visible and [Dev] is off.
        If pnlTemper.Visible And Not [Dev] Then
            Dim tempDate As DateCustomFieldRef = refDateCustomField("3025", dtGlassProd.Text)
            fields.Add(tempDate)
            Dim branchDate As DateCustomFieldRef = refDateCustomField("3436", dtBranchDel.Text)
            fields.Add(branchDate)
        End If

        ' All three order type fields are always sent, each taking its value from its combo
        ' through orderTypeId.
        Dim cstOrderType1 As ListOrRecordRef = refListOrRecord("291", orderTypeId(cmbOrderType1))
        Dim orderType1 As SelectCustomFieldRef = refSelectCustomField("2443", cstOrderType1)
        fields.Add(orderType1)
        Dim cstOrderType2 As ListOrRecordRef = refListOrRecord("291", orderTypeId(cmbOrderType2))
        Dim orderType2 As SelectCustomFieldRef = refSelectCustomField("2444", cstOrderType2)
        fields.Add(orderType2)
        Dim cstOrderType3 As ListOrRecordRef = refListOrRecord("291", orderTypeId(cmbOrderType3))
        Dim orderType3 As SelectCustomFieldRef = refSelectCustomField("2445", cstOrderType3)
        fields.Add(orderType3)

        Dim cst_Manifest As StringCustomFieldRef = refStringCustomField("2595", txtManifest.Text)
        fields.Add(cst_Manifest)

        Dim cst_internal As StringCustomFieldRef = refStringCustomField("2658", txtInternal.Text)
        fields.Add(cst_internal)

        If cmbTransfer.Text = "Y" Then
            Dim transferOrder As DateCustomFieldRef = refDateCustomField("2555", dtTransfer.Text)
            fields.Add(transferOrder)
        End If


        ' Index 0 in an add-on combo means no add-on, so that field is left off the order
        ' entirely.
        If cmbAddon1.SelectedIndex > 0 Then
            Dim cstAddon1 As ListOrRecordRef = refListOrRecord("315", addonTypeId(cmbAddon1))
            Dim addon1 As SelectCustomFieldRef = refSelectCustomField("2654", cstAddon1)
            fields.Add(addon1)
        End If
        If cmbAddon2.SelectedIndex > 0 Then
            Dim cstAddon2 As ListOrRecordRef = refListOrRecord("315", addonTypeId(cmbAddon2))
            Dim addon2 As SelectCustomFieldRef = refSelectCustomField("2655", cstAddon2)
            fields.Add(addon2)
        End If
        If cmbAddon3.SelectedIndex > 0 Then
            Dim cstAddon3 As ListOrRecordRef = refListOrRecord("315", addonTypeId(cmbAddon3))
            Dim addon3 As SelectCustomFieldRef = refSelectCustomField("2656", cstAddon3)
            fields.Add(addon3)
        End If

        ' This flag is added only when checked, so it always carries "True". An unchecked box
        ' leaves the field out rather than sending False.
        If ckProject.Checked Then
            Dim project As BooleanCustomFieldRef = refBooleanCustomField("2650", CStr(ckProject.Checked))
            fields.Add(project)
        End If

        If ckRMA.Checked Then
            Dim rma As BooleanCustomFieldRef = refBooleanCustomField("2407", CStr(ckRMA.Checked))
            fields.Add(rma)
            ' The list reference uses the internal id that SearchBasic stored in RMA_id, with a
            ' display name built from txtRMA.
            Dim cstReturn As ListOrRecordRef = refListOrRecord("-30", RMA_id.Text, "Return Authorization #" & txtRMA.Text)
            Dim returnNumber As SelectCustomFieldRef = refSelectCustomField("2408", cstReturn)
            fields.Add(returnNumber)
        End If

        salesOrder.customFieldList = fields.ToArray


        salesOrder.entity = customerRef
        ' The selected shipping address id comes from CustAddressID, which yields "0" when the
        ' lookup fails.
        Dim refAddress As RecordRef = refRecord(CustAddressID)
        'include selected shipping address
        salesOrder.shipAddressList = refAddress
        'update tran date
        salesOrder.tranDate = Now.ToShortDateString : salesOrder.tranDateSpecified = True
        'set order status to pending approval
        salesOrder.orderStatus = SalesOrderOrderStatus._pendingApproval
        salesOrder.location = locationRef

        salesOrder.otherRefNum = tPO.Text.ToUpper
        salesOrder.shipDate = CDate(dtETA.Text)
        salesOrder.shipDateSpecified = True

        ' A read-only ship-to box means the chosen address is used as is. An editable one
        ' overrides it with text headed by thisCust(2).
        If Not txtShipTo.ReadOnly Then
            Dim ShipTo As New Address
            ShipTo.addrText = thisCust(2) & vbNewLine & txtShipTo.Text
            ShipTo.override = True : ShipTo.overrideSpecified = True
            salesOrder.shippingAddress = ShipTo
        End If

        ' Only these two choices set a ship method; any other choice leaves it unset here.
        If cmbAltShip.Text = "Customer Pick Up" Then
            salesOrder.shipMethod = refRecord("718")
        ElseIf cmbAltShip.Text = "USPS" Then
            salesOrder.shipMethod = refRecord("2746859")
        End If

        Dim soitemlist As New List(Of SalesOrderItem)
        'start of item list
        Dim currency As RecordRef = refRecord("-1", RecordType.priceLevel)

        ' The main line is the assembly named in txtAssembly, at the BOM quantity and the price
        ' typed in txtPrice.
        Dim item As RecordRef = refRecord(txtAssembly.Text)
        Dim myItem As New SalesOrderItem
        myItem.item = item
        myItem.quantity = thisBOM.Qty
        myItem.quantitySpecified = True
        myItem.expectedShipDate = CDate(dtETA.Text) : myItem.expectedShipDateSpecified = True
        myItem.price = currency
        myItem.rate = txtPrice.Text
        soitemlist.Add(myItem)
        ' A delivery charge line is added only when its box is visible and holds a positive
        ' amount. It has quantity 1 and uses that amount as its rate.
        If txtDelCh.Visible And dbl(txtDelCh.Text) > 0 Then
            item = refRecord(2850)
            myItem = New SalesOrderItem
            myItem.item = item
            myItem.quantity = 1
            myItem.quantitySpecified = True
            myItem.expectedShipDate = CDate(dtETA.Text) : myItem.expectedShipDateSpecified = True
            myItem.description = "JOBSITE DELIVERY CHARGE"
            myItem.price = currency
            myItem.rate = txtDelCh.Text
            soitemlist.Add(myItem)
        End If
        Dim soitems As New SalesOrderItemList
        soitems.item = soitemlist.ToArray
        salesOrder.itemList = soitems
        'end 
        'part _4
        Dim Response As New WriteResponse
        ' Same retry rule as the assembly add. After a third exception the method returns, leaving
        ' ssSO at "Adding SO" and createdThis unchanged.
        For z As Integer = 1 To 3
            Try
                showStatus(String.Format("Create Sales Order :{0}", vbNewLine))
                OpenNS()
                LoginNetSuite()
                Response = myService.add(salesOrder)
                Exit For
            Catch ex As Exception
                dbLogError(thisSerial, "Create SO", String.Format(" try:{0} {1}", z, ex.Message))
                closeStatus()
                If z = 3 Then Exit Sub
            End Try
        Next
        closeStatus()
        If Response.status.isSuccess = True Then
            SO_NSID = CType(Response.baseRef, RecordRef).internalId
            soNumber = GetSalesOrderNumber(SO_NSID, thisSerial)

            logTransaction(thisSerial, tTracking.Text, "S", buildAt(tLoc.Text), shipAt(tTracking.Text), SO_NSID, soNumber, 1, dtETA.Text, 0)
            SO_Complete()
        ElseIf errorAfterSubmit(Response.status) Then
            SO_NSID = CType(Response.baseRef, RecordRef).internalId
            soNumber = GetSalesOrderNumber(SO_NSID, thisSerial)

            logTransaction(thisSerial, tTracking.Text, "S", buildAt(tLoc.Text), shipAt(tTracking.Text), SO_NSID, soNumber, 1, dtETA.Text, 0)
            SO_Complete()
        Else
            ssSO.Text = "Import Failed"
            createdThis = False
            Dim msg As String = GetStatusDetails(Response.status, thisSerial)
            MsgBox(msg, MsgBoxStyle.Critical, "Import Failed")
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Records the completed order locally. Any failure in the database steps logs, marks the
    ''' order as imported, hides the import and approve buttons and returns before the project
    ''' results and the first-order email.
    ''' </summary>
    Private Sub SO_Complete()
        ssSO.Text = "Complete"
        ' Display the results
        TextBox1.Text += vbNewLine & "Sales order created successfully" & vbNewLine & "Sales Order Internal ID=" & SO_NSID
        Try
            ' IIf returns Object here. The quote and submit flags are "Y" or "", the project and
            ' RMA flags are "1" or "0", and ApprovedCph is always "0" at this point.
            Dim QuoteCph = IIf(curStatus = ConfigStatus.Quoted, "Y", "")
            Dim SubmittedCph = IIf(curStatus = ConfigStatus.Submitted, "Y", "")
            Dim Project = IIf(ckProject.Checked, "1", "0")
            Dim ApprovedCph = "0"
            Dim thisLoc = _Left(tLoc.Text, 2)
            Dim GlassProdDt As String = IIf(pnlTemper.Visible, dtGlassProd.Text, "")
            Dim BranchDelDt As String = IIf(pnlTemper.Visible, dtBranchDel.Text, "")
            Dim rma As String = IIf(ckRMA.Checked, "1", "0")
            Dim rmaNote As String = txtRmaNote.Text
            Dim fiCustId As String = CustAddressID()
            ' Ship-to lines are joined with ";;". A name "A" with lines "L1" and "L2" becomes
            ' "A;;L1;;L2".
            Dim fcShipto As String = thisCust(2) & ";;" & CStr(txtShipTo.Text.Replace(vbNewLine, ";;"))
            Dim fcEmail As String = thisCust(15)
            Dim costCenter As String = thisCust(17)
            Dim pickup As String = "0"
            If cmbAltShip.Text = "Customer Pick Up" Then
                pickup = "1"
            End If
            ' An exception in any of these calls skips the ones after it and goes straight to the
            ' handler below.
            dbConfigOrdered(thisSerial, SO_NSID, tTracking.Text, dtETA.Text, cmbTransfer.Text, thisLoc, dtTransfer.Text, QuoteCph, SubmittedCph, txtLeadTimeDays.Text, cmbPriority.SelectedIndex, cmbLeadtimeAddon.SelectedIndex, Project, txtInternal.Text, soNumber, ApprovedCph, GlassProdDt, BranchDelDt, rma, pickup, rmaNote, fiCustId, fcShipto, fcEmail, costCenter)
            dbConfigPrice(thisSerial, 4, lblPrice.Text, txtPrice.Text, cmbPrice.SelectedIndex)
            dbConfigPO(thisSerial, tPO.Text, tBuilder.Text)

            incrementBuckets(thisSerial, False)

            If bld_shp_reason.Trim <> "" Then
                logScan(thisSerial, tTracking.Text, String.Format("Bld{0}/Shp{1} reason: {2}", _Left(tLoc.Text, 2), _Left(tTracking.Text, 2), bld_shp_reason))
            End If
        Catch ex As Exception
            dbLogError(thisSerial, "qec.So_Complete", ex.Message)
            createdThis = True
            btnImport.Visible = False
            btnApprove.Visible = False
            Exit Sub
        End Try
        ' Reached only when every database step above succeeded.
        processProjectResults(ProjectResults, ProjectName, txtCustomer.Text)

        ' A "1" in this customer column triggers the first-order email for this serial only.
        If thisCust(19) = "1" Then
            Dim configs() As String = {thisSerial}
            NewCustomerFirstOrder_Email(configs)
        End If
        ' On success the import and approve buttons are hidden after every step above has run.
        createdThis = True
        btnImport.Visible = False
        btnApprove.Visible = False
        modifiedDescription = tDescription.Text
        thisVPO = txtInternal.Text
        ' The kept ship date is the transfer date when isTransfer() is true, and the ETA
        ' otherwise.
        thisShipDt = IIf(isTransfer(), dtTransfer.Value.ToShortDateString, dtETA.Value.ToShortDateString)
    End Sub
    ''' <summary>
    ''' Reads column 1 of the CustAddress row for the selected ship-to entry. Any exception during
    ''' the lookup yields "0".
    ''' </summary>
    Private Function CustAddressID() As String
        Try
            CustAddressID = CustAddress(cmbShipTo.SelectedIndex, 1)
        Catch ex As Exception
            CustAddressID = "0"
        End Try
    End Function
    ''' <summary>
    ''' Checks the status details in order. It returns True at the first ERROR detail marked
    ''' afterSubmitFailed, after showing a message. Warnings and other errors are passed over, and
    ''' the result is False when none match.
    ''' </summary>
    Private Function errorAfterSubmit(ByVal Response As Status) As Boolean
        For i As Integer = 0 To Response.statusDetail.Length - 1
            If Response.statusDetail(i).type = StatusDetailType.ERROR Then
                ' handle the error here
                If Response.statusDetail(i).afterSubmitFailed Then
                    ' Handle after submit failure here
                    MsgBox("Sales order imported successfully with errors AFTER the SO created" & vbNewLine & GetStatusDetails(Response, thisSerial, "Y"), MsgBoxStyle.Information)

                    Return True

                End If
            End If
        Next
        Return False
    End Function

End Class
