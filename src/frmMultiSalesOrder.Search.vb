' Searches NetSuite through its SOAP web-service proxy and writes records back to it: it finds
' items, a customer's return authorization by transaction number, or a same-customer sales order
' with the same PO from the last 31 days, creates assembly items with their member lists, and
' creates transfer orders for each serial's assembly transactions. Every NetSuite call first runs
' OpenNS and then LoginNetSuite, and only then calls myService. Results come back through the
' form's shared fields searchID, searchTY and dupePO, not through return values. Each search
' resets these fields at its start, so callers must read them right after the call. Progress goes
' to TextBox1, and failures go to dbLogError keyed by a serial.
Imports QE_Creator.com.netsuite.webservices

Partial Public Class frmMultiSalesOrder
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' For each serial, loads its assembly transactions and turns each row into a transfer order.
    ''' SetToVals picks the destination, source location and due date. Any exception ends the whole
    ''' run, so serials after the failing one get no transfer orders, and the error is logged
    ''' against serials(0).
    ''' </summary>
    Private Sub btnTOs()
        ' create transfer orders on sales orders
        Try
            ' Refresh repaints the form so the status text shows while the long loop runs.
            ssSO.Text = "Adding TOs"
            Me.Refresh()


            Dim s, I As Integer
            For s = 0 To UBound(serials)
                ' The array starts with zero elements. The While loop therefore runs at least once
                ' and makes up to three calls while the result stays empty. If all three come back
                ' empty, UBound(tos) is -1 and the inner For loop does nothing for this serial.
                Dim tos(-1, -1) As String
                Dim ii As Integer = 0
                While ((tos.Length = 0 AndAlso ii < 3))
                    tos = dbGetAssemblyTransactions(serials(s))
                    ii = ii + 1
                End While
                For I = 0 To UBound(tos)
                    ' tnsacrion for Item Assembly
                    ' item Id and version = 1
                    ' company id = 2
                    ' netsuite id for item = 5
                    ' location = 9

                    Dim tTO As String = ""
                    Dim tLoc2 As String = ""
                    Dim tdue As String = ""
                    ' tTO, tLoc2 and tdue start empty and are handed to SetToVals along with the
                    ' row's columns 4, 3 and 9. Only the values present after this call decide
                    ' whether a transfer is created, logged as skipped, or dropped.
                    SetToVals(tos(I, 4), tos(I, 3), tos(I, 9), tTO, tLoc2, tdue, dtBranchDel.Text, dtTransfer.Text)
                    ' A value of "NO" matches neither this branch nor the ElseIf below. Such rows
                    ' are dropped without a log entry, while an empty tTO is logged as skipped.
                    If tTO <> "" And tTO <> "NO" Then
                        ' special factory to factory TOs for LCs
                        'ATL priority transfers
                        ' GUL transfers to transfer (2nd raw to finished floor)
                        ' HYB transfers to floor (finished to tempering floor) theyaddess a second time
                        Dim prefix As String = CStr(_Left(BOMs(s).Name, 3))
                        ' BOMs(s) is read at the same index as serials(s), so the two arrays are
                        ' expected to line up. The special routing applies only when the BOM name
                        ' starts with one of the three prefixes and the sixth character of the
                        ' item in column 1 is "D". For example, "12345D-XYZ" matches because Mid
                        ' returns "D".
                        If (prefix = "ATL" Or prefix = "GUL" Or prefix = "HYB") And Mid(tos(I, 1), 6, 1) = "D" Then
                            ' In the special branch, a transfer is created only when the row's
                            ' column 4 equals tTO and tLoc2 is one of the listed pairs. For
                            ' example, 03/03/16 becomes a transfer from "06" to "16" due on
                            ' dtBranchDel. Any other combination creates nothing and logs nothing.
                            If tos(I, 4) = "04" AndAlso tTO = "04" And tLoc2 = "16" Then
                                CreateTransfer(tos(I, 5), tos(I, 1), tos(I, 8), "06", "16", dtBranchDel.Text, tos(I, 15), serials(s))
                            ElseIf tos(I, 4) = "03" AndAlso tTO = "03" And tLoc2 = "16" Then
                                CreateTransfer(tos(I, 5), tos(I, 1), tos(I, 8), "06", "16", dtBranchDel.Text, tos(I, 15), serials(s))
                            ElseIf tos(I, 4) = "06" AndAlso tTO = "06" And tLoc2 = "16" Then
                                CreateTransfer(tos(I, 5), tos(I, 1), tos(I, 8), "06", "16", dtBranchDel.Text, tos(I, 15), serials(s))
                            ElseIf tos(I, 4) = "01" AndAlso tTO = "01" And tLoc2 = "11" Then
                                CreateTransfer(tos(I, 5), tos(I, 1), tos(I, 8), "01", "11", dtBranchDel.Text, tos(I, 15), serials(s))
                            ElseIf tos(I, 4) = "07" AndAlso tTO = "07" And tLoc2 = "11" Then
                                CreateTransfer(tos(I, 5), tos(I, 1), tos(I, 8), "07", "11", dtBranchDel.Text, tos(I, 15), serials(s))
                            End If
                        Else
                            ' Ordinary rows use exactly what SetToVals chose, including its due
                            ' date rather than the branch delivery date.
                            CreateTransfer(tos(I, 5), tos(I, 1), tos(I, 8), tTO, tLoc2, tdue, tos(I, 15), serials(s))
                        End If
                    ElseIf tTO = "" Then
                        dbLogError(serials(s), "Skipped TO", String.Format("nsid:{0} Item:{1} qty:{2} To:{3} From:{4} Due:{5} SqFt:{6}", tos(I, 5), tos(I, 1), tos(I, 8), tTO, tLoc2, tdue, tos(I, 15)))
                    End If
                Next
            Next
        Catch ex As Exception
            ' The message is appended, so earlier progress text in TextBox1 stays visible.
            TextBox1.Text &= vbCrLf & "Adding TOs stopped: " & ex.Message
            dbLogError(serials(0), "Create TO", String.Format("{0}", ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Leaves searchID empty and searchTY as assembly unless the first hit is a return
    ''' authorization. Callers should test searchID, not searchTY alone. The customer comes from
    ''' txtCustomer.Text, so a customer must be chosen first.
    ''' </summary>
    Private Sub SearchRMA_Transaction(nskey As String)
        ' search netsuite for a return authorization of the customer by transaction id
        searchID = ""
        searchTY = searchRType.assembly
        ' Return authorization

        Dim qType As New SearchEnumMultiSelectField
        qType.operator = SearchEnumMultiSelectFieldOperator.anyOf
        qType.operatorSpecified = True
        qType.searchValue = {"_returnAuthorization"}

        ' customer

        Dim qCustomer As New RecordRef
        qCustomer.internalId = txtCustomer.Text
        qCustomer.type = RecordType.customer
        qCustomer.typeSpecified = True

        Dim qEntity As New SearchMultiSelectField
        qEntity.operator = SearchMultiSelectFieldOperator.anyOf
        qEntity.operatorSpecified = True
        qEntity.searchValue = {qCustomer}


        Dim qNotCancelled As New SearchBooleanField
        ' Although the variable is called qNotCancelled, it is assigned to mainLine below.
        ' mainLine = True restricts the results to header lines, so each transaction is counted
        ' once rather than once per line item.
        qNotCancelled.searchValue = True
        qNotCancelled.searchValueSpecified = True

        ' tranId is matched with "is", so only an exact transaction number matches.
        Dim qID As New SearchStringField
        qID.operator = SearchStringFieldOperator.[is]
        qID.operatorSpecified = True
        ' does not have an external ID for sales order
        qID.searchValue = nskey

        Dim bSearch As New TransactionSearchBasic
        bSearch.type = qType
        bSearch.entity = qEntity
        bSearch.mainLine = qNotCancelled
        bSearch.tranId = qID

        Dim search As New TransactionSearch
        search.basic = bSearch

        Dim response As SearchResult

        ' Try max Times to login to NetSuite
        OpenNS()

        ' login to NS
        LoginNetSuite()

        ' invoke search operation
        response = myService.search(search)

        ' No Try surrounds the search call, so a network or SOAP exception reaches the caller with
        ' searchID still empty.
        If response.status.isSuccess Then
            TextBox1.Text &= vbCrLf & nskey
            TextBox1.Text &= vbCrLf & "Records Found " & response.totalRecords

            If response.totalRecords > 0 Then
                ' list records
                Dim searchItems() As Record = response.recordList
                ' take the first record if it is a return authorization
                If searchItems(0).GetType Is GetType(ReturnAuthorization) Then
                    Dim assembly As ReturnAuthorization = CType(searchItems(0), ReturnAuthorization)
                    searchID = assembly.internalId
                    searchTY = searchRType.RMA
                End If
            End If
        Else
            ' On a failed status, TextBox1 is replaced rather than appended to, so the earlier
            ' progress text is lost.
            TextBox1.Text = GetStatusDetails(response.status, serials(0), "")
        End If

    End Sub

    ''' <summary>
    ''' Sets dupePO to a readable message describing the first matching sales order, or leaves it
    ''' empty when there is none. A non-empty dupePO is therefore the duplicate signal. If the
    ''' search throws, the error is only logged and dupePO stays empty, the same as the no-duplicate
    ''' result.
    ''' </summary>
    Private Sub SearchDuplicatePO()
        ' search netsuite for duplicate PO on the same customer in the last 31 days
        ' used for recurring, we get sales orders every quarter, but sometimes we enter it twice
        dupePO = ""

        ' sales order

        Dim qType As New SearchEnumMultiSelectField
        qType.operator = SearchEnumMultiSelectFieldOperator.anyOf
        qType.operatorSpecified = True
        qType.searchValue = {"_salesOrder"}

        ' customer

        Dim qCustomer As New RecordRef
        qCustomer.type = RecordType.customer
        qCustomer.typeSpecified = True
        qCustomer.internalId = txtCustomer.Text

        Dim qEntity As New SearchMultiSelectField
        qEntity.operator = SearchMultiSelectFieldOperator.anyOf
        qEntity.operatorSpecified = True
        qEntity.searchValue = {qCustomer}

        Dim qNotCancelled As New SearchBooleanField
        qNotCancelled.searchValue = True
        qNotCancelled.searchValueSpecified = True

        ' po
        Dim qPO As New SearchTextNumberField
        qPO.operator = SearchTextNumberFieldOperator.equalTo
        qPO.operatorSpecified = True
        ' The PO is uppercased both here and in the message, so "abc123" is searched as "ABC123".
        ' The match is equalTo on otherRefNum, the customer's PO field.
        qPO.searchValue = tPO.Text.ToUpper

        ' dew date in last 31 days
        Dim qDue As New SearchDateField
        qDue.operator = SearchDateFieldOperator.onOrAfter
        qDue.operatorSpecified = True
        ' The filter is applied to tranDate, and everything on or after exactly 31 days before the
        ' current moment is included. Run at 10:00, this includes a sales order whose date is 31
        ' days earlier at or after 10:00.
        qDue.searchValue = Now.AddDays(-31)
        qDue.searchValueSpecified = True

        ' create search
        Dim bSearch As New TransactionSearchBasic
        bSearch.type = qType
        bSearch.entity = qEntity
        bSearch.mainLine = qNotCancelled
        bSearch.otherRefNum = qPO
        bSearch.tranDate = qDue
        Dim search As New TransactionSearch
        search.basic = bSearch

        ' return result
        Dim response As SearchResult

        ' Try max Times to login to NetSuite
        OpenNS()

        ' login to NS
        LoginNetSuite()

        ' invoke search operation

        showStatus(String.Format("Check for Duplicate PO :{0}{1}{2}{3}", vbCrLf, tPO.Text.ToUpper(), vbCrLf, lblCustomer.Text))
        Try
            ' An exception here must exit, because response would otherwise be used unassigned
            ' below. closeStatus is called on both paths so the status window always closes.
            response = myService.search(search)

        Catch ex As Exception
            dbLogError(serials(0), "Dupe PO", String.Format("{0}", ex.Message))
            closeStatus()
            Exit Sub
        End Try
        closeStatus()

        If response.status.isSuccess Then
            ' Only the first record is reported, even when totalRecords is greater than 1.
            If response.totalRecords > 0 Then
                ' list records
                Dim searchItems() As Record = response.recordList

                ' Get all items out
                If searchItems(0).GetType Is GetType(SalesOrder) Then
                    Dim asy As SalesOrder = CType(searchItems(0), SalesOrder)
                    Dim s As String = "A recent PO already exists for this customer on : " & vbCrLf
                    s &= "Sales Order : " & asy.tranId & vbCrLf
                    s &= "PO Number : " & tPO.Text.ToUpper & vbCrLf
                    s &= "Created on : " & asy.createdDate.ToShortDateString & vbCrLf
                    s &= "Amount of : " & asy.total & vbCrLf & vbCrLf

                    dupePO &= s
                End If
            End If
        Else
            TextBox1.Text = GetStatusDetails(response.status, serials(0), "")
        End If

    End Sub

    ''' <summary>
    ''' Searches items by exact itemId and walks every returned record. Each matching type
    ''' overwrites searchID and searchTY, so the last recognised record in the list wins. If nothing
    ''' matches, searchID stays empty and searchTY stays assembly.
    ''' </summary>
    Private Sub SearchBasic(nskey As String)
        ' search netsuite for item by nsid (can be an assembly or inventory item)
        searchID = ""
        searchTY = searchRType.assembly

        Dim sAssembly As New ItemSearchBasic
        sAssembly.itemId = New SearchStringField
        sAssembly.itemId.operator = SearchStringFieldOperator.[is]
        sAssembly.itemId.operatorSpecified = True
        sAssembly.itemId.searchValue = nskey

        Dim response As SearchResult

        ' Try max Times to login to NetSuite
        OpenNS()

        ' login to NS
        LoginNetSuite()

        ' invoke search operation
        response = myService.search(sAssembly)

        If response.status.isSuccess Then
            TextBox1.Text &= vbCrLf & nskey
            TextBox1.Text &= vbCrLf & "Records Found " & response.totalRecords

            ' list records
            Dim searchItems() As Record = response.recordList
            ' A null recordList, such as on zero hits, makes the upper bound -1, so the loop is
            ' skipped instead of failing on UBound.
            For i As Integer = 0 To If(searchItems Is Nothing, -1, UBound(searchItems))
                ' Get all assembly items out
                If searchItems(i).GetType Is GetType(AssemblyItem) Then
                    Dim assembly As AssemblyItem = CType(searchItems(i), AssemblyItem)
                    TextBox1.Text &= vbCrLf & assembly.internalId & " - assembly item"
                    searchID = assembly.internalId
                    searchTY = searchRType.assembly
                End If

                ' Get all inventory items out
                If searchItems(i).GetType Is GetType(InventoryItem) Then
                    Dim inventory As InventoryItem = CType(searchItems(i), InventoryItem)
                    TextBox1.Text &= vbCrLf & inventory.internalId & " - inventory item"
                    searchID = inventory.internalId
                    searchTY = searchRType.inventory
                End If

                ' Get all customers out
                If searchItems(i).GetType Is GetType(Customer) Then
                    Dim cust As Customer = CType(searchItems(i), Customer)
                    TextBox1.Text &= vbCrLf & cust.internalId & " - customer"
                    searchID = cust.internalId
                    searchTY = searchRType.customer
                End If

                ' Get all returns out
                If searchItems(i).GetType Is GetType(ReturnAuthorization) Then
                    Dim RMA As ReturnAuthorization = CType(searchItems(i), ReturnAuthorization)
                    ' Only the return authorization case also writes its id into the RMA_id field
                    ' on the form.
                    RMA_id.Text = RMA.internalId
                    searchID = RMA.internalId
                    searchTY = searchRType.RMA
                End If

            Next
        Else
            TextBox1.Text = GetStatusDetails(response.status, serials(0), "")
        End If

    End Sub

    ''' <summary>
    ''' Builds the components table from a BOM and passes it to the overload below. Column 0 holds
    ''' the member internalId, column 1 the quantity and column 2 the description. The initial 2x1
    ''' array is always replaced by one of the ReDims.
    ''' </summary>
    Private Sub addAssemblyItem(bom As qeBOM, master As String, prc As String)
        ' make items on the fly
        ' get parent
        Dim itemQty, part, desc, weight, netprice As String
        Dim sqft As Single
        Dim components(1, 0) As String

        ' Outside master mode, the item quantity is the BOM quantity times thisUnitQty. For
        ' example, Qty 2 with thisUnitQty 5 gives "10". In master mode it is just thisUnitQty, so
        ' "5".
        itemQty = (bom.Qty * thisUnitQty)
        part = bom.Name
        desc = bom.Desc
        netprice = "0" ' prc
        weight = BomWeight(bom)
        sqft = itemSqFt(bom, part)
        ' Master mode takes members from the BOM's default indexer and uses prc as the price. The
        ' price is set inside the loop, so a master BOM with zero BOM items keeps the price "0"
        ' and gets an empty member table. Non-master items always get price "0".
        If master = "M" Then
            itemQty = thisUnitQty
            ReDim components(bom.BomItemCount - 1, 2)
            Dim x As Integer
            For x = 0 To bom.BomItemCount - 1
                components(x, 0) = bom(x).InternalId
                components(x, 1) = bom(x).Qty
                components(x, 2) = bom(x).Desc
                netprice = prc
            Next
        Else
            ReDim components(bom.ItemCount - 1, 2)
            Dim x As Integer
            For x = 0 To bom.ItemCount - 1
                components(x, 0) = bom.Item(x).internalId
                components(x, 1) = bom.Item(x).Qty
                components(x, 2) = bom.Item(x).Desc
            Next
        End If
        TextBox1.Text &= vbCrLf & "Add assembly " & part
        addAssemblyItem(itemQty, part, desc, weight, netprice, components, sqft)
    End Sub

    ''' <summary>
    ''' Builds an AssemblyItem, adds it with up to three attempts, and on success leaves its new
    ''' internalId in searchID and logs the transaction. On any failure, searchID stays empty.
    ''' </summary>
    Private Sub addAssemblyItem(itemQty As String, part As String, desc As String, weight As String, netprice As String, components(,) As String, sqft As Single)

        searchID = ""

        ' assembly item
        Dim itemRecord As New AssemblyItem
        itemRecord.itemId = part
        itemRecord.displayName = desc

        ' The item is assigned to subsidiary "2", and includeChildren extends it to that
        ' subsidiary's children.
        Dim subsidiaryList(0) As RecordRef
        subsidiaryList(0) = New RecordRef
        subsidiaryList(0).internalId = "2"

        itemRecord.subsidiaryList = subsidiaryList
        itemRecord.includeChildren = True
        itemRecord.includeChildrenSpecified = True


        itemRecord.description = desc
        ' 5000 Cost of Good Sold : : Material
        Dim cogsAccount As New RecordRef()
        cogsAccount.internalId = "128"
        itemRecord.cogsAccount = cogsAccount
        ' 12000 Fixed Assets : : Tooling
        Dim assetAccount As New RecordRef()
        assetAccount.internalId = "143"
        itemRecord.assetAccount = assetAccount


        Dim salesTaxCode As New RecordRef()
        salesTaxCode.internalId = "4575"
        itemRecord.salesTaxCode = salesTaxCode

        Dim taxScheduleRef As New RecordRef()
        taxScheduleRef.internalId = "1"
        itemRecord.taxSchedule = taxScheduleRef

        itemRecord.weight = weight
        itemRecord.weightSpecified = True

        itemRecord.isPhantom = False
        itemRecord.isPhantomSpecified = True

        itemRecord.isSpecialWorkOrderItem = False
        itemRecord.isSpecialWorkOrderItemSpecified = True

        ' pricing
        Dim currencyRef As RecordRef = refRecord("1", RecordType.currency)
        Dim prices(0) As Price
        prices(0) = New Price
        ' The price text is converted by dbl and rounded to two decimals. For example, "12.345"
        ' becomes 12.35 under .NET's default banker's rounding, and "12.355" becomes 12.36. The
        ' price is placed at currency "1" and price level "1".
        prices(0).value = Math.Round(dbl(netprice), 2)
        prices(0).valueSpecified = True

        ' price levels
        Dim priceLevelRef As RecordRef = refRecord("1", RecordType.priceLevel)

        ' pricing
        Dim pricingList(0) As Pricing
        pricingList(0) = New Pricing
        pricingList(0).currency = currencyRef
        pricingList(0).priceLevel = priceLevelRef
        pricingList(0).priceList = prices

        Dim priceMatrix As New PricingMatrix
        priceMatrix.pricing = pricingList
        ' replaceAll = False on the pricing matrix, unlike the member list below, where replaceAll
        ' = True so the given members become the item's complete list.
        priceMatrix.replaceAll = False
        itemRecord.pricingMatrix = priceMatrix

        Dim memberList As New ItemMemberList
        Dim members(-1) As ItemMember
        ' One member is created per row of components. CDbl on column 1 throws if a quantity is
        ' not numeric, and that exception is not caught here. Column 2 is not used.
        ReDim members(UBound(components))
        Dim x As Integer
        For x = 0 To UBound(components)
            Dim parent As New RecordRef
            parent.internalId = components(x, 0)
            members(x) = New ItemMember
            members(x).quantity = CDbl(components(x, 1))
            members(x).quantitySpecified = True
            members(x).item = parent
        Next
        memberList.replaceAll = True
        memberList.itemMember = members
        itemRecord.memberList = memberList


        ' Attempt to add the record to NetSuite
        Dim response As New WriteResponse

        ' try 3 times

        For x = 1 To 3
            ' Only exceptions cause a retry. A call that returns with an unsuccessful status
            ' leaves the loop through Exit For and is reported once below.
            Try
                showStatus(String.Format("Create Assembly :{0}{1}", vbCrLf, part))
                OpenNS()

                LoginNetSuite()

                ' create assembly item
                response = myService.add(itemRecord)
            Catch ex As Exception
                dbLogError(serials(0), "Create ASY", String.Format("{0} try:{1} {2}", part, x, ex.Message))
                closeStatus()
                ' After the third exception the method returns with searchID empty and nothing
                ' logged as a transaction.
                If x = 3 Then
                    Exit Sub
                Else
                    Continue For
                End If
            End Try
            ' Reached only when add did not throw, so one successful call ends the retries.
            Exit For
        Next

        closeStatus()
        If response.status.isSuccess Then
            searchID = CType(response.baseRef, RecordRef).internalId
            TextBox1.Text &= vbCrLf & "Assembly Item created successfully" & vbCrLf & "Internal ID=" & searchID

            ' Links the transaction to the serial whose "-serial-" text appears in the part name,
            ' falling back to serials(0). For example, part "ABC-1234-01" with serials
            ' {"9999","1234"} is logged under "1234".
            Dim nssid As String = serials(0)
            For i As Integer = 0 To UBound(serials)
                If InStr(part, "-" & serials(i) & "-") > 0 Then
                    nssid = serials(i)
                    Exit For
                End If
            Next
            ' The "A" record stores the build location from tLoc, the ship location from
            ' tTracking, the new internalId, the quantity and the square feet computed by the
            ' caller.
            logTransaction(nssid, part, "A", buildAt(tLoc.Text), shipAt(tTracking.Text), searchID, part, itemQty, "", sqft)

        Else
            ' error
            TextBox1.Text &= vbCrLf & GetStatusDetails(response.status, serials(0), "")
        End If
    End Sub

End Class
