' Pushes a sales order and its related records to NetSuite from this form. The import button
' checks the stored status, the required inputs and the dates, then warns about a recent duplicate
' PO before running the steps in order: assemblies from the BOM, then the sales order, then work
' orders and transfer orders. Form fields carry state between steps: txtAssembly holds the
' top-level assembly ID that gates the sales order, createdThis gates the work and transfer
' orders, stepFailed withholds the completion message, and dupePO carries the warning text.
' searchID passes IDs from lookups, searches and addAssemblyItem back to the callers, and each
' NetSuite search opens and logs in a session before its query.
Imports QE_Creator.com.netsuite.webservices
Imports QE_Creator.mDataSQL
Imports QE_Creator.mGlobal

Partial Public Class frmSalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Warning text built by SearchDuplicatePO; it stays empty when no matching order is found,
    ''' when the search throws or when the search status fails.
    ''' </summary>
    Private dupePO As String
    ''' <summary>
    ''' Set False before each component lookup and True before the top-level BOM lookup in
    ''' BuildNewAssemblies.
    ''' </summary>
    Private masterItem As Boolean
    ''' <summary>
    ''' Holds the reason typed when the build location and ship-from pair is rejected; the import
    ''' goes on only if its trimmed length is at least 10.
    ''' </summary>
    Private bld_shp_reason As String = ""
    ''' <summary>
    ''' Read after BtnSO to decide whether work orders and transfer orders are created.
    ''' </summary>
    Public createdThis As Boolean
    ''' <summary>
    ''' Set True by an exception in btnWOs or btnTOs; BuildAndImport resets it before those two
    ''' steps.
    ''' </summary>
    Private stepFailed As Boolean

#Region "Create Order"
    ' --------------------------------------------------------------------
    ' BUTTON ENTRY
    ' --------------------------------------------------------------------
    Private Sub BuildAndImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        'Some Validation Checks before running through the process
        'Exit if order status has changed

        Dim txt As String
        ' Reloads the stored record for this serial and compares its element 2 with element 2 of
        ' thisOrder. A difference blocks the import and disables the button, and the message
        ' reports the new status with elements 9 and 10. The check is skipped when the stored
        ' element is Nothing.
        Dim thisConfig() As String = dbConfig(SerialNum)
        If thisConfig(2) IsNot Nothing Then
            If thisOrder(2) <> thisConfig(2) Then
                txt = Status_toString(thisConfig(2), thisConfig(68))
                txt = String.Format("Status changed to {0} by {1} at {2}", txt, thisConfig(9), thisConfig(10))

                MsgBox(txt, vbCritical, "ERROR")
                btnImport.Enabled = False
                Exit Sub
            End If
        End If

        'Check for required user inputs
        If tLoc.Text = "" Then
            MsgBox("Select build location", vbCritical, "Required input")
        ElseIf tPO.Text = "" Then
            MsgBox("Enter purchase order", vbCritical, "Required input")
        ElseIf tBuilder.Text = "" Then
            MsgBox("Enter builder information", vbCritical, "Required input")
        ElseIf tTracking.Text = "" Then
            MsgBox("Enter tracking number", vbCritical, "Required input")
        ElseIf Mid(tTracking.Text, 3, 1) <> "-" Then
            MsgBox("Enter tracking number Is missing location", vbCritical, "Required input")
        ElseIf ckRMA.Checked And RMA_id.Text = "" Then
            MsgBox("Valid RMA number required", vbCritical, "Required input")
        ElseIf txtRmaNote.Visible And txtRmaNote.Text = "" Then
            MsgBox("Remake reason required", vbCritical, "Required input")
        ElseIf cmbOrderType1.Text = "" OrElse cmbOrderType1.Text = "N/A" Then
            MsgBox("Product Type 1 required", vbCritical, "Required input")
        ElseIf Has3rdPartyHardware And txtInternal.Text = "" Then
            MsgBox("Enter 3rd Party Hardware Vendor PO in Internal Notes", vbCritical, "Required input")
        ElseIf pnlTemper.Visible And dtGlassProd.Value <= Today Then
            MsgBox("Glass Production Date must be greater than today", vbCritical, "Invalid Date")
        ElseIf pnlTemper.Visible And dtGlassProd.Value >= dtETA.Value Then
            MsgBox("Glass Production Date must be before Customer Delivery Date", vbCritical, "Invalid Date")
        ElseIf pnlTemper.Visible And dtBranchDel.Value <= Today.AddDays(1) Then
            MsgBox("Branch Delivery Date must be greater than tomorrow", vbCritical, "Invalid Date")
        ElseIf pnlTemper.Visible And dtBranchDel.Value > dtETA.Value Then
            MsgBox("Branch Delivery Date must be before Or equal to Customer Delivery Date", vbCritical, "Invalid Date")
        Else
            ' The checks past the ElseIf chain return on the first failure. The customer date must
            ' fall on a delivery day listed in txtDeliveryDays, and it must not be a weekend or
            ' holiday. The transfer, glass production and branch delivery dates must also avoid
            ' those days when their controls are shown.
            If Not isDeliveryDay(dtETA.Text, txtDeliveryDays.Text) Then
                MsgBox("Estimated Delivery date Is Not on a day delivered to Customer", vbCritical, "Invalid Date")
                Exit Sub
            End If
            If isWeekend(dtETA.Text) Or isHoliday(dtETA.Text) Then
                MsgBox("Estimated Delivery date Is a weekend Or holiday", vbCritical, "Invalid Date")
                Exit Sub
            End If
            If dtTransfer.Visible AndAlso (isWeekend(dtTransfer.Text) Or isHoliday(dtTransfer.Text)) Then
                MsgBox("Transfer date Is a weekend Or holiday", vbCritical, "Invalid Date")
                Exit Sub
            End If
            If pnlTemper.Visible AndAlso (isWeekend(dtGlassProd.Text) Or isHoliday(dtGlassProd.Text)) Then
                MsgBox("Glass Production date Is a weekend Or holiday", vbCritical, "Invalid Date")
                Exit Sub
            End If
            If pnlTemper.Visible AndAlso (isWeekend(dtBranchDel.Text) Or isHoliday(dtBranchDel.Text)) Then
                MsgBox("Branch Delivery date Is a weekend Or holiday", vbCritical, "Invalid Date")
                Exit Sub
            End If

            If (Not txtShipTo.ReadOnly) And (txtShipTo.Text = "ENTER DELIVERY ADDRESS" Or txtShipTo.Text = "") Then
                MsgBox("Enter valid Ship-To address", vbCritical, "Invalid Address")

            ElseIf txtDelCh.Visible And Not IsNumeric(txtDelCh.Text) Then
                MsgBox("Enter numeric delivery charge", vbCritical, "Invalid Delivery Charge")

            Else
                ' Build location comes from the first two characters of tLoc and ship-from from
                ' the first two of tTracking. Cancelling the InputBox returns an empty string,
                ' which fails the 10-character test just as a short reason does: 'wrong site' (10
                ' characters) passes, but 'wrong' stops the import.
                If Not Valid_Bld_Shp(_Left(tLoc.Text, 2), _Left(tTracking.Text, 2)) Then
                    Dim reasonMsg As String
                    reasonMsg = String.Format("Explain the reason for {0}Ship From {1} / Build At {2}", vbCrLf, _Left(tTracking.Text, 2), _Left(tLoc.Text, 2))
                    reasonMsg = reasonMsg & String.Format("{0}{1} 10 character minimum", vbCrLf, vbCrLf)

                    bld_shp_reason = InputBox(reasonMsg, "Reason", "", -1, -1)
                    If Len(bld_shp_reason.Trim) < 10 Then
                        Exit Sub
                    End If
                End If
                'Validation passed so start process
                SearchDuplicatePO()
                ' Only a found order produces a prompt. OK continues with the import and Cancel
                ' stops it.
                If dupePO <> "" Then
                    Dim yesNo As Integer
                    yesNo = MsgBox(dupePO, MsgBoxStyle.OkCancel, "Duplicate Purchase Order")
                    If yesNo = vbCancel Then
                        Exit Sub
                    End If
                End If
                Dim msg As String
                msg = "Please confirm this order Is ready to be pushed to Netsuite." & vbNewLine
                msg = msg & "Once this has been pushed, customer will receive a sales order confirmation" _
                    & " And this order will then appear on their nightly manifest."

                Dim yesNo2 As Integer
                yesNo2 = MsgBox(msg, MsgBoxStyle.OkCancel, "Are you sure?")
                If yesNo2 = vbCancel Then
                    Exit Sub
                End If
                ' Disabling the button here keeps a second click from starting another push while
                ' the steps run. prepNS receives the form so its values are in place before any
                ' NetSuite call.
                btnImport.Enabled = False
                dbSession()
                tStart()
                prepNS(Me) 'Ensure populated
                Me.Refresh()

                ' The order is required: assemblies first so the BOM lines carry their IDs, then
                ' the sales order, which is pushed only when the assembly step left an assembly
                ' ID. Work orders and transfer orders run only when createdThis is True after the
                ' sales order step, and completion is reported only when neither of them failed.
                BuildNewAssemblies()
                If txtAssembly.Text <> "" Then BtnSO()
                If createdThis Then
                    ' Reset before the two steps because either one sets it on an exception. The
                    ' transfer step still runs after a failed work-order step, and the success
                    ' message appears only when neither failed.
                    stepFailed = False
                    btnWOs()
                    btnTOs()
                    If Not stepFailed Then
                        ssSO.Text = "Complete"
                        MsgBox("Sales order import completed successfully !", vbInformation, "Complete")
                    End If
                End If
                Me.Refresh()

                tStop()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts the BOM items whose names isDoorAssy accepts. The function's own name serves as the
    ''' accumulator and starts at 0, so a BOM with no door assemblies gives 0 and BuildNewAssemblies
    ''' skips its door loop.
    ''' </summary>
    Private Function countDoorAssembly(ByVal thisBOM As qeBOM) As Integer
        Dim i As Integer
        For i = 0 To thisBOM.BomItemCount - 1
            If isDoorAssy(thisBOM(i).Name) Then
                countDoorAssembly = countDoorAssembly + 1
            End If
        Next
    End Function
    ''' <summary>
    ''' InStr returns the 1-based position of the phrase, or 0 when it is absent. The Or of the two
    ''' positions is nonzero when either phrase occurs; e.g. 'Stock Door 32' gives 1 Or 0, which
    ''' converts to True.
    ''' </summary>
    Private Function isDoorGlass(ByVal desc As String) As Boolean
        If InStr(desc, "Custom Door") Or InStr(desc, "Stock Door") Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Resolves an ID for each BOM item and then for the whole BOM. It reuses element 5 of an
    ''' existing assembly transaction when that element is set, and otherwise calls addAssemblyItem
    ''' and reads searchID. Door glass items are first folded into their door assemblies and then
    ''' dropped from the top level. The final ID goes into txtAssembly, which BuildAndImport checks
    ''' before creating the sales order.
    ''' </summary>
    Private Sub BuildNewAssemblies()
        ' -------------------------------------------------------------------------------------------------
        ' BUILD HARDWARE ASSEMBLIES -  
        ' -----------------------------
        Dim transaction() As String = {}

        ssSO.Text = "Adding Assemblies"
        Try
            Cursor.Current = Cursors.WaitCursor
            TextBox1.Text = ""
            ' Returning here leaves txtAssembly as it was and skips the tStop at the end of the
            ' method.
            If thisBOM Is Nothing Then
                Exit Sub
            End If
            'Create assemblies for both Common and Door Hardware starting at item number 1
            Dim intCount As Integer = 0
            Dim intLast As Integer = thisBOM.BomItemCount()
            Dim intIgnore As Integer = 0
            Dim strDoorPartNum As String = ""
            Dim intLastDoor As Integer = 0

            intCount = countDoorAssembly(thisBOM)
            ' Each pass handles door number x. The inner loop takes the first door glass item
            ' whose name ends in the digit x and stops after it, so at most one glass item is
            ' attached per door. With two door assemblies, x = 1 looks for a name ending in 1 and
            ' x = 2 for one ending in 2.
            For x = 1 To intCount
                ' build door hardware - common first 
                ' then COSMP templates then door specific
                strDoorPartNum = ""
                For i = 0 To thisBOM.BomItemCount - 1
                    If isDoorGlass(thisBOM(i).Desc) Then
                        If _Right(thisBOM(i).Name, 1) = x.ToString Then 'may put strings into qeBOM name
                            ' A name starting with T is a sub-BOM that gets its own assembly ID,
                            ' and one starting with S contributes the ID of its first child item.
                            ' Any other first letter leaves strDoorPartNum empty, so nothing is
                            ' attached.
                            If _Left(thisBOM(i).Name, 1) = "T" Then 'Common hardware or Template
                                transaction = dbGetAssemblyTransaction(thisBOM(i).Name)
                                If transaction.Length > 0 AndAlso transaction(5) <> "" Then
                                    searchID = transaction(5)
                                Else
                                    addAssemblyItem(thisBOM(i))
                                End If
                                thisBOM(i).InternalId = searchID
                                strDoorPartNum = searchID

                            ElseIf _Left(thisBOM(i).Name, 1) = "S" Then
                                strDoorPartNum = thisBOM(i).Item(0).internalId
                            End If
                            If strDoorPartNum <> "" Then 'door custom door glass or stock door
                                For intLastDoor = 0 To thisBOM.BomItemCount - 1
                                    ' Only door numbers 1 and 2 match here, through isDoorAssy1
                                    ' and isDoorAssy2. The first matching door assembly receives
                                    ' the whole T sub-BOM, or just the first child of an S item,
                                    ' and the scan stops there.
                                    If (x = 1 And isDoorAssy1(thisBOM(intLastDoor).Name)) OrElse (x = 2 And isDoorAssy2(thisBOM(intLastDoor).Name)) Then
                                        If _Left(thisBOM(i).Name, 1) = "T" And _Right(thisBOM(i).Name, 1) = x.ToString Then
                                            thisBOM(intLastDoor).AddBomToBomItem(thisBOM(i))
                                        ElseIf _Left(thisBOM(i).Name, 1) = "S" And _Right(thisBOM(i).Name, 1) = x.ToString Then
                                            thisBOM(intLastDoor).AddBomItemToBom(thisBOM(i).Item(0))
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If
                            Exit For
                        End If
                    End If
                Next
            Next
            ' Remove non required items from bom
            Dim newBOM As qeBOM
            ' After door glass has moved into the door assemblies, the BOM is rebuilt with the
            ' same name, description, discount and quantity but without door glass items. This
            ' keeps those items from being resolved again as top-level components below. With no
            ' door assemblies, the BOM is kept as it is.
            If intCount > 0 Then
                newBOM = New qeBOM(thisBOM.Name, thisBOM.Desc, thisBOM.Discount, "", thisBOM.Qty)
                For i = 0 To thisBOM.BomItemCount - 1
                    If Not isDoorGlass(thisBOM(i).Desc) Then
                        newBOM.AddBom(thisBOM(i), 0, Nothing)
                    End If
                Next
                thisBOM = newBOM
            End If
            Dim intB As Integer
            Dim intA As Integer
            intB = thisBOM.BomItemCount() + 1
            intA = 1
            With thisBOM
                ' ------------------------------------------------------------------------------------------------------------
                ' for DOOR and COMMON mounting hardware - set first, order is important, mount hard thrd prt  additional hard
                '--------------------------------------------------------------------------------------------------------------
                For intG = 0 To .BomItemCount() - 1
                    ' Components are resolved in BOM order, before the BOM itself. Each one takes
                    ' the searchID left by the transaction lookup or by addAssemblyItem.
                    masterItem = False 'Assembly Template to be marked is_available
                    transaction = dbGetAssemblyTransaction(.Item(intG).Name)
                    If transaction.Length > 0 AndAlso transaction(5) <> "" Then
                        searchID = transaction(5)
                    Else
                        addAssemblyItem(.Item(intG))
                    End If
                    .Item(intG).InternalId = searchID
                    intA += 1
                Next
                'process the door glass
                'Add Assembly Required Only for all panels where expected hardware is not 1:1  templates/bevel glass etc
                'And checking on strh1:panel is for main hardware and M001-msterItem  should add to hard each assembly reqd COMM MED STOCK T/G
                masterItem = True  'Add Assembly required
                ' The whole BOM is looked up by its own name. An existing transaction's element 5
                ' is used directly; otherwise the ID comes from the searchID left by
                ' addAssemblyItem.
                transaction = dbGetAssemblyTransaction(thisBOM.Name)
                If transaction.Length > 0 AndAlso transaction(5) <> "" Then
                    .InternalId = transaction(5)
                Else
                    addAssemblyItem(thisBOM)
                    .InternalId = searchID

                End If
                txtAssembly.Text = .InternalId   'Panel ID
            End With

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            ' Clearing the assembly ID makes BuildAndImport skip BtnSO.
            txtAssembly.Text = ""
            MsgBox("Adding assemblies failed: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        tStop()
    End Sub

    ' --------------------------------------------------------------------
    ' CREATE SALES order
    ' --------------------------------------------------------------------
    Private Sub BtnSO()

        Try
            Cursor.Current = Cursors.WaitCursor
            TextBox1.Text = ("Adding Sales order")

            ' Exceptions from ProcessSalesOrder are shown but not rethrown. BuildAndImport then
            ' continues and decides on the later steps from createdThis alone.
            ProcessSalesOrder()

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            MsgBox("Adding sales order failed: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        tStop()

    End Sub

    ' --------------------------------------------------------------------
    ' CREATE WORK ORDERS
    ' --------------------------------------------------------------------
    Private Sub btnWOs()

        Try
            ssSO.Text = ("Adding WOs")
            Me.Refresh()

            Dim transArray(,) As String = {}
            Dim sleepCount As Integer = 0
            ' The assembly transactions for this serial are fetched up to three times with no
            ' pause between tries, stopping at the first non-empty result. If all three are empty,
            ' UBound gives -1 and no work order is created or logged.
            While sleepCount < 3 AndAlso transArray.Length = 0
                sleepCount += 1
                transArray = dbGetAssemblyTransactions(thisSerial)
            End While

            ' By the labels in the skip log, column 5 is the NetSuite ID, 1 the item, 8 the
            ' quantity and 15 the square footage, converted with CSng. Columns 4, 3 and 9 go to
            ' SetWoVals along with the form dates, and strLoc and strDue are read back from it.
            For intC = 0 To UBound(transArray)
                Dim strLoc As String = ""
                Dim strDue As String = ""
                SetWoVals(transArray(intC, 4), transArray(intC, 3), transArray(intC, 9), strLoc, strDue, dtETA.Text, dtGlassProd.Text, dtBranchDel.Text, dtTransfer.Text)
                ' An empty location logs the row as skipped instead of creating a work order. An
                ' exception in any row ends the loop, leaves earlier work orders in place and sets
                ' stepFailed.
                If strLoc <> "" Then
                    CreateWorkOrder(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), strLoc, strDue, CSng(transArray(intC, 15)))
                Else
                    dbLogError(thisSerial, "Skipped WO", String.Format("nsid:{0} Item:{1} qty:{2} Loc:{3}  Due:{4} SqFt:{5}", _
                                                                       transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), strLoc, strDue, transArray(intC, 15)))
                End If
            Next
        Catch ex As Exception
            stepFailed = True
            MsgBox("Adding work orders failed: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ' --------------------------------------------------------------------
    ' CREATE TRANSFER ORDERS
    ' --------------------------------------------------------------------

    Private Sub btnTOs()

        Try
            ssSO.Text = ("Adding TOs")
            Me.Refresh()

            Dim transArray(,) As String = {}
            Dim sleepCount As Integer = 0
            ' This is the same three-try fetch as in btnWOs, giving the rows that the transfer
            ' orders are built from.
            While sleepCount < 3 AndAlso transArray.Length = 0
                sleepCount += 1
                transArray = dbGetAssemblyTransactions(thisSerial)
            End While


            For intC = 0 To UBound(transArray)
                Dim strToLoc As String = ""
                Dim strFrLoc As String = ""
                Dim strDueDate As String = ""
                SetToVals(transArray(intC, 4), transArray(intC, 3), transArray(intC, 9), strToLoc, strFrLoc, strDueDate, dtBranchDel.Text, dtTransfer.Text)
                ' Destination, origin and due date are read back from SetToVals. A destination of
                ' NO skips the row without logging, while an empty one logs it as skipped.
                If strToLoc <> "" And strToLoc <> "NO" Then
                    'Check for Hub
                    Select Case CStr(_Left(thisBOM.Name, 3))
                        Case "ATL", "GUL", "HYB"
                            ' For a BOM whose name starts with ATL, GUL or HYB, an item with D as
                            ' its sixth character is routed by a fixed table keyed on column 4,
                            ' destination and origin, and dated by the branch delivery date
                            ' instead of strDueDate. For example, column 4 = 03, destination 03
                            ' and origin 16 create a transfer to 06 from 16. A D item that matches
                            ' no entry gets no transfer and no log entry.
                            If Mid(transArray(intC, 1), 6, 1) = "D" Then 'Bypass station
                                If (transArray(intC, 4) = "04" AndAlso strToLoc = "04") And strFrLoc = "16" Then       'from Grand Prarie to Carrolton
                                    CreateTransfer(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), "06", "16", dtBranchDel.Text, CSng(transArray(intC, 15)))
                                ElseIf (transArray(intC, 4) = "03" AndAlso strToLoc = "03") And strFrLoc = "16" Then       'from Grand Prarie to Dallas
                                    CreateTransfer(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), "06", "16", dtBranchDel.Text, CSng(transArray(intC, 15)))
                                ElseIf (transArray(intC, 4) = "06" AndAlso strToLoc = "06") And strFrLoc = "16" Then       'from Grand Prarie to Carrolton
                                    CreateTransfer(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), "06", "16", dtBranchDel.Text, CSng(transArray(intC, 15)))
                                ElseIf (transArray(intC, 4) = "01" AndAlso strToLoc = "01") And strFrLoc = "11" Then
                                    CreateTransfer(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), "01", "11", dtBranchDel.Text, CSng(transArray(intC, 15)))
                                ElseIf (transArray(intC, 4) = "07" AndAlso strToLoc = "07") And strFrLoc = "11" Then
                                    CreateTransfer(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), "07", "11", dtBranchDel.Text, CSng(transArray(intC, 15)))
                                End If
                            Else
                                ' Items without the D in that position use the SetToVals values
                                ' unchanged, as every other BOM prefix does.
                                CreateTransfer(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), strToLoc, strFrLoc, strDueDate, CSng(transArray(intC, 15)))
                            End If
                        Case Else
                            CreateTransfer(transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), strToLoc, strFrLoc, strDueDate, CSng(transArray(intC, 15)))
                    End Select 'End of Hub modification
                ElseIf strToLoc = "" Then
                    dbLogError(thisSerial, "Skipped TO", String.Format("nsid:{0} Item:{1} qty:{2} To:{3} From:{4} Due:{5} SqFt:{6}", _
                                                                       transArray(intC, 5), transArray(intC, 1), transArray(intC, 8), strToLoc, strFrLoc, strDueDate, transArray(intC, 15)))
                End If
            Next
        Catch ex As Exception
            ' Sets stepFailed so BuildAndImport withholds the completion message; transfers
            ' created before the failing row remain in place.
            stepFailed = True
            MsgBox("Adding transfer orders failed: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region

#Region "netsuite"
    ' -----------------------------------------------------------------------------------------------------------------------------
    ' NETSUITE LINKS
    ' ------------------------------

    Private Sub SearchRMA_Transaction(ByVal nskey As String)
        ' -------------------------------------------------------------------
        ' SEARCH SALES ORDER Based on TransactionSearch on keyword
        ' -------------------------------------------------------------------
        '<salesorder  internalId="325920">

        searchID = ""
        ' Looks up a return authorization for the customer in txtCustomer whose transaction number
        ' equals nskey, on main lines only. searchID and searchTY are reset first, so they hold
        ' the RMA's internal ID and the RMA type only when the first result is a
        ' ReturnAuthorization; otherwise they stay empty and assembly.
        searchTY = searchRType.assembly 'default

        Dim transType As New SearchEnumMultiSelectField
        transType.searchValue = New String() {"_returnAuthorization"}
        transType.operator = SearchEnumMultiSelectFieldOperator.anyOf
        transType.operatorSpecified = True

        Dim custRecord As New RecordRef
        custRecord.internalId = txtCustomer.Text
        custRecord.type = RecordType.customer
        custRecord.typeSpecified = True

        Dim custSearch As New SearchMultiSelectField
        custSearch.searchValue = New RecordRef() {custRecord}
        custSearch.operator = SearchMultiSelectFieldOperator.anyOf
        custSearch.operatorSpecified = True

        Dim mainLine As New SearchBooleanField
        mainLine.searchValue = True
        mainLine.searchValueSpecified = True

        Dim akeySearch As New SearchStringField
        akeySearch.searchValue = nskey
        akeySearch.operator = SearchStringFieldOperator.[is]
        akeySearch.operatorSpecified = True

        Dim searchBasicX As New TransactionSearchBasic
        searchBasicX.type = transType
        searchBasicX.entity = custSearch
        searchBasicX.mainLine = mainLine
        searchBasicX.tranId = akeySearch

        Dim itemSearch As New TransactionSearch
        itemSearch.basic = searchBasicX

        '-------------------------------------------------------------------------------------------------------
        OpenNS()
        LoginNetSuite()

        Dim searchResult As SearchResult
        '  Find the item then take the appropriate action based on if is sales Item or matrix Item type 
        searchResult = myService.search(itemSearch)

        ' Only the first record of the result list is examined. On success the key and record
        ' count are appended to TextBox1; on failure the status details replace its text.
        If searchResult.status.isSuccess Then
            TextBox1.Text &= vbCrLf & nskey
            TextBox1.Text &= vbCrLf & "Records Found " & searchResult.totalRecords

            If searchResult.totalRecords > 0 Then
                With searchResult.recordList
                    ' set AKEY to RecordRef
                    If .ElementAt(0).GetType Is GetType(ReturnAuthorization) Then ' Change this type to one found on line above
                        Dim retRecord As ReturnAuthorization
                        retRecord = .ElementAt(0)
                        searchID = retRecord.internalId()
                        searchTY = searchRType.RMA
                    End If
                End With
            End If
        Else
            TextBox1.Text = GetStatusDetails(searchResult.status, thisSerial, "")
        End If
    End Sub
    Private Sub SearchDuplicatePO()
        ' -------------------------------------------------------------------
        ' SEARCH SALES ORDER Based on TransactionSearch 
        ' ***DEALER SPECIFIC SEARCH ON PO NUMBER***
        ' Only searches accurate records within a month date range for transactionsearch optimization
        ' -------------------------------------------------------------------
        '<salesorder  internalId="325920">
        dupePO = ""

        ' Searches sales orders for the customer in txtCustomer whose other reference number
        ' equals the PO in upper case, on main lines only, with a transaction date no earlier than
        ' 31 days before now.
        Dim transType As New SearchEnumMultiSelectField
        transType.searchValue = New String() {"_salesOrder"}
        transType.operator = SearchEnumMultiSelectFieldOperator.anyOf
        transType.operatorSpecified = True

        Dim custRecord As New RecordRef
        custRecord.type = RecordType.customer
        custRecord.typeSpecified = True
        custRecord.internalId = txtCustomer.Text

        Dim custSearch As New SearchMultiSelectField
        custSearch.searchValue = New RecordRef() {custRecord}
        custSearch.operator = SearchMultiSelectFieldOperator.anyOf
        custSearch.operatorSpecified = True

        Dim mainLine As New SearchBooleanField
        mainLine.searchValue = True
        mainLine.searchValueSpecified = True

        Dim otherRefNum As New SearchTextNumberField
        otherRefNum.searchValue = tPO.Text.ToUpper
        otherRefNum.operator = SearchTextNumberFieldOperator.equalTo
        otherRefNum.operatorSpecified = True

        Dim dtSearchField As New SearchDateField
        dtSearchField.searchValue = Now.AddDays(-31)
        dtSearchField.operator = SearchDateFieldOperator.onOrAfter
        dtSearchField.operatorSpecified = True
        dtSearchField.searchValueSpecified = True

        Dim searchBasicX As New TransactionSearchBasic
        searchBasicX.type = transType
        searchBasicX.entity = custSearch
        searchBasicX.mainLine = mainLine
        searchBasicX.otherRefNum = otherRefNum
        searchBasicX.tranDate = dtSearchField

        Dim itemSearch As New TransactionSearch
        itemSearch.basic = searchBasicX

        ' SEARCH OPEN SALES ORDER ------------------------------------------------------------------------------------
        OpenNS()
        LoginNetSuite()

        ' ------------in case sales order exists - search  
        Dim searchResult As SearchResult
        ' -------------------------------------------------------------------
        '  System Wait Dialog -1  forever until Closed by call
        showStatus(String.Format("Check for Duplicate PO :{0}{1}{2}{3}", vbCrLf, tPO.Text.ToUpper, vbCrLf, lblCustomer.Text))
        ' The wait dialog opened by showStatus is closed on both paths. A thrown search is logged
        ' and returns with dupePO still empty, so BuildAndImport proceeds without a duplicate
        ' warning.
        Try
            searchResult = myService.search(itemSearch)
        Catch ex As Exception
            dbLogError(thisSerial, "Dupe PO", String.Format("{0}", ex.Message))
            closeStatus()
            Exit Sub
        End Try
        closeStatus()  ' Search Success
        If searchResult.status.isSuccess Then
            If searchResult.totalRecords > 0 Then
                ' Only the first matching order is reported. Its number, creation date and total
                ' go into dupePO, which BuildAndImport shows in the OK/Cancel prompt.
                With searchResult.recordList
                    ' set AKEY to RecordRef
                    If .ElementAt(0).GetType Is GetType(SalesOrder) Then ' Change this type to one found on line above
                        Dim foundOrder As SalesOrder
                        foundOrder = .ElementAt(0)
                        Dim msg As String
                        msg = "A recent PO already exists for this customer on : " & vbCrLf
                        msg &= "Sales Order : " & foundOrder.tranId & vbCrLf
                        msg &= "PO Number : " & tPO.Text.ToUpper & vbCrLf
                        msg &= "Created on : " & foundOrder.createdDate.ToShortDateString & vbCrLf
                        msg &= "Amount of : " & foundOrder.total & vbCrLf & vbCrLf
                        dupePO &= msg
                    End If
                End With
            End If
        Else
            ' A failed status leaves dupePO empty, so the import also continues in this case.
            TextBox1.Text = GetStatusDetails(searchResult.status, thisSerial, "")
        End If

    End Sub
#End Region
End Class
