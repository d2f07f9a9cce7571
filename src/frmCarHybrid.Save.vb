' Saves, submits, copies and converts one Car-Hybrid configuration identified by SerialNum, and
' builds its quote text and PDFs. saveThis writes the form to an XML file and the database after
' checking that the stored status still matches MyOrder(2). It then calls updateUnitDetails, which
' also sets the heavy and fab fields that submission reads. mnuSubmit_Click, createNew and
' saveAsDirectGlass call saveThis or hasErrors first and stop when the help box reports an error.
' After each action, OK_toMaintain, MyOrder and the menu state are refreshed so the form matches
' the stored order.
Partial Public Class frmCarHybrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by updateUnitDetails: "H" when the BOM has custom glass, otherwise empty;
    ''' mnuSubmit_Click reads it for the lead-time code and the isThin flag.
    ''' </summary>
    Dim heavy As String
    ''' <summary>
    ''' Set by updateUnitDetails: "F" when a TEMP group part matches one of the listed codes, "N"
    ''' for other custom glass, empty without custom glass, so heavy &amp; fab gives "HF", "HN" or
    ''' "".
    ''' </summary>
    Dim fab As String

    ''' <summary>
    ''' Only element 2 is read, by projectName, which falls back to an empty string if the array is
    ''' missing or too short.
    ''' </summary>
    Dim Project() As String

    ''' <summary>
    ''' The tbl_config status values (MyOrder(2)) under the names this form uses.
    ''' </summary>
    Private Enum Status
        inactive = ConfigStatus.Initiated
        active = ConfigStatus.Submitted
        docs = ConfigStatus.Ordered
        shipped = ConfigStatus.Shipped
        onorder = ConfigStatus.priceRequest
        converted = ConfigStatus.priceApprove
        stock = ConfigStatus.Quoted
    End Enum
#Region "save"
    ''' <summary>
    ''' The silent save runs first so that a status conflict it finds is written to the help box as
    ''' "ERRORS…", which hasErrors matches on "ERROR" and uses to stop the submission.
    ''' </summary>
    Private Sub mnuSubmit_Click(sender As Object, e As EventArgs) Handles mnuSubmit.Click
        saveThis(True)

        If (hasErrors()) Then
            Exit Sub
        End If
        If tPO.Text.Trim = "" OrElse tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", vbCritical)
            Exit Sub
        End If

        ' Refreshes the stored details and recomputes heavy and fab before they are combined into
        ' leadTimes below.
        updateUnitDetails()

        frmSalesOrder.thisPO = tPO.Text
        frmSalesOrder.thisBuilder = tBuilder.Text
        frmSalesOrder.leadTimes = heavy & fab

        frmSalesOrder.thisPrice = unitBOM.BomNetPrice

        ' For stock status the price already stored in MyOrder(21) replaces the BOM net price.
        If MyOrder(2) = Status.stock Then frmSalesOrder.thisPrice = mGlobal.MyOrder(21)

        frmSalesOrder.thisNORREVO = optNORREVO
        frmSalesOrder.thisBOM = unitBOM
        frmSalesOrder.thisCust = customer
        frmSalesOrder.thisOrder = MyOrder
        frmSalesOrder.thisSerial = SerialNum
        frmSalesOrder.restrictItemize = True
        frmSalesOrder.isThin = (heavy = "T")
        ' Glass-only orders never report powder coat, whatever colour is selected.
        frmSalesOrder.hasPC = IIf(glassOnly(), False, mGlobal.PowderCoat(cmbColor.Text))
        frmSalesOrder.ShowDialog()

        ' In-house creation reloads the order from the database and regenerates the BOM, glass,
        ' image and, if missing, the quote PDF; other creations only mark the local status active;
        ' a CSR on a price-request order, or any price-approved order, just locks the form.
        If inhouse And frmSalesOrder.createdThis Then
            MyOrder = dbConfig(SerialNum)
            Display()
            SaveBOM(SerialNum, "Car-Hybrid")
            SaveGlass(SerialNum, True)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            ' attach quote if it is not already
            If quoteAttached(SerialNum) = False Then saveQuotePdf(False)
            OK_toMaintain = False
        ElseIf frmSalesOrder.createdThis Then
            MyOrder(2) = Status.active
            OK_toMaintain = False
        ElseIf MyOrder(2) = Status.onorder And RoleIsCSR() Then
            OK_toMaintain = False
        ElseIf MyOrder(2) = Status.converted Then
            OK_toMaintain = False
        End If

        ' PO and builder may have been edited in the sales order dialog, so they are copied back
        ' before it is disposed.
        tPO.Text = frmSalesOrder.tPO.Text
        tBuilder.Text = frmSalesOrder.tBuilder.Text
        frmSalesOrder.Dispose()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
    End Sub

#End Region
#Region "defaults"

    Private Sub mnuDefaults_Click(sender As Object, e As EventArgs) Handles mnuDefaultView.Click
        frmDefaults.CustomerNumber = tCust1.Text
        frmDefaults.ShowDialog()
        frmDefaults.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the looked-up customer name beside the number on every keystroke.
    ''' </summary>
    Private Sub tCust1_TextChanged(sender As Object, e As EventArgs) Handles tCust1.TextChanged
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub
    Private Sub createNew()
        ' The confirmation is asked only when the help box holds no error. With an error showing,
        ' no copy is made.
        If hasErrors() OrElse MsgBox("Are you sure you want to create a new configuraton like this one ?", vbYesNo, "Create New") = vbNo Then Exit Sub

        ' The current configuration is marked inactive before the copy takes a new serial, and
        ' attachments are copied only when the count is above zero.
        dbConfigInactive(SerialNum)
        Dim newSerial As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then dbCopyAttachments(SerialNum, newSerial)
        SerialNum = newSerial
        ' The "new" tag makes the next saveThis insert a record instead of updating one.
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = CStr(SerialNum)
        If Not inhouse Then tPO.Text = ""
        tBuilder.Text = projectName()
        ckTwoPoints.Checked = False
        Display()
    End Sub
    Private Function projectName() As String
        Try
            projectName = Project(2)
        Catch ex As Exception
            projectName = ""
        End Try
    End Function
    Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles mnuNew.Click, btnNew.Click
        createNew()
    End Sub



    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        selectCustomer()
        Display()
    End Sub
    ''' <summary>
    ''' Location defaults to MyUser(5) when blank; after the dialog, customer(0) and customer(3)
    ''' fill the fields, and any exception (for example a too-short array) is swallowed so the
    ''' fields stay unchanged.
    ''' </summary>
    Private Sub selectCustomer()
        frmCustomer.cust = tCust2.Text
        If tLoc.Text = "" Then
            frmCustomer.cloc = MyUser(5)
        Else
            frmCustomer.cloc = tLoc.Text
        End If
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' InStr returns the match position, so any nonzero value counts as True; "ERROR" also matches
    ''' "ERRORS" as written by saveThis, and silent only suppresses the message box.
    ''' </summary>
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then MsgBox("Check the help box for identified issues", vbCritical, "Correct Errors")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Yes opens the date revision dialog, No does nothing, and Cancel opens the cancellation
    ''' dialog for transaction MyOrder(14) and closes this form if it completes.
    ''' </summary>
    Private Sub btnReviseDate_Click(sender As Object, e As EventArgs) Handles btnReviseDate.Click

        Dim Msg As String = String.Format("Yes - Change Dates{0}No - Do Nothing{1}Cancel - Cancel Order", vbNewLine, vbNewLine)
        Dim yesno As Integer = MsgBox(Msg, MsgBoxStyle.YesNoCancel, "Change or Cancel")
        If yesno = MsgBoxResult.Yes Then
            frmReviseDate.ShowDialog()
            frmReviseDate.Dispose()
        ElseIf yesno = MsgBoxResult.Cancel Then
            frmCancelAfterOrder.TID = mGlobal.MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            If frmCancelAfterOrder.complete Then Me.Close()
            frmCancelAfterOrder.Dispose()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If hasErrors() Then Exit Sub
        saveThis(False)

    End Sub
    ''' <summary>
    ''' Writes only when the serial is positive and the form is maintainable, asking first unless
    ''' silent; a missing BOM or an "ERRORS" help box aborts without writing.
    ''' </summary>
    Private Sub saveThis(Optional silent As Boolean = False)
        Dim saveAsFile As String = mGlobal.tmpPath & SerialNum.ToString & ".xml"

        If SerialNum > 0 And OK_toMaintain Then

            If silent = True OrElse MsgBox("Save Changes", vbYesNo, "Car-Hybrid Series") = vbYes Then

                If InStr(txtHelp.Text, "ERRORS") Then Exit Sub

                If unitBOM Is Nothing Then Exit Sub

                'check that the stataus has not changed
                Dim cfg() As String = dbConfig(SerialNum)
                ' Reloads the stored record and aborts if its status differs from MyOrder(2),
                ' reporting who changed it and when, so a save cannot overwrite a status set
                ' elsewhere.
                If Not cfg(2) Is Nothing Then
                    If Not MyOrder(2) = cfg(2) Then
                        Dim sStatus As String = mDataSQL.Status_toString(cfg(2), cfg(68))
                        Dim s As String = String.Format("! Status changed to {0} by {1} at {2}", sStatus, cfg(9), cfg(10))
                        txtHelp.Text = String.Format("ERRORS{0}{1}", vbNewLine, s)
                        Exit Sub
                    End If
                End If


                mCarHybrid.CarHybridConfigSave(saveAsFile)
                ' A new record is inserted and immediately set active; clearing the tag makes
                ' later saves update.
                If ssSerial.Tag = "new" Then
                    Call dbConfigInsert(SerialNum, saveAsFile, "Car-Hybrid Series", "")
                    Call dbConfigActive(SerialNum)  ' set as active to avoid timeout
                    ssSerial.Tag = ""
                Else
                    Call dbConfigUpdate(SerialNum, saveAsFile)
                End If

                Call dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)

                updateUnitDetails()

                'save glass to pdf
                SaveBOM(SerialNum, "Car-Hybrid")
                SaveGlass(SerialNum, True)
                PB1.Image = Camera.Bmp
                mGlobal.SaveImage(mGlobal.SerialNum, PB1.Image)
                ' MyOrder is reloaded so the next status comparison uses what was just stored.
                MyOrder = dbConfig(SerialNum)


            End If
        ElseIf MyOrder(2) <> Status.inactive Then
            SaveGlass(SerialNum, OK_toMaintain)
            PB1.Image = Camera.Bmp
            mGlobal.SaveImage(mGlobal.SerialNum, PB1.Image)
        End If
    End Sub
    ''' <summary>
    ''' A serial of 0 means the current SerialNum; saveAsDirectGlass passes the new serial so this
    ''' form's values are stored under it.
    ''' </summary>
    Private Sub updateUnitDetails(Optional serial As Long = 0)
        If serial = 0 Then serial = SerialNum
        Dim col As String = ""
        Dim gls As String = ""
        Dim uh As String = ""
        Dim norrevo As String = ""
        Dim Lstk As String = ""
        Dim LFab As String = ""
        Dim LHeavy As String = ""
        Dim uheavy As String = ""
        Dim LSheets As String = ""
        Dim pType As String = ""
        Dim strike As String = ""
        Dim rip As String = "0"
        Dim curb_add As String = "0"
        Dim multiplier As String = "1"
        Dim lWt As String = ""

        col = cmbColor.Text
        gls = cmbGlass.Text
        uh = txtUH.Text
        norrevo = IIf(ckNORREVO.Checked, "1", "0")
        Lstk = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        LFab = IIf(ckFabDoor.Checked, "1", "0")
        rip = IIf(hasRip, "1", "0")
        pType = "CB"
        multiplier = unitBOM.Qty

        ' A powder-coat colour gains the "PC_" prefix unless it already contains "PC"; e.g.
        ' "Bronze" becomes "PC_Bronze".
        If PowderCoat(col) And InStr(col, "PC") = 0 Then col = "PC_" & col
        If optGlazedKD = "Glass Only" Then col = ""

        If optGlazedKD = "Hardware Only" Then gls = "KD"

        ' The strike is recorded on the side opposite the handle, and left empty when there is no
        ' door.
        If Not noDoor Then
            If optHandleLocation = iLoc.iLeft Then strike = "Hinge Right"
            If optHandleLocation = iLoc.iRight Then strike = "Hinge Left"
        End If

        lWt = BomWeight(unitBOM)

        ' Only BOM groups named with a TEMP prefix are scanned; e.g. parts TG-38 qty 2 and TG-14
        ' qty 1 give LHeavy "2" and uheavy "1". Codes match as substrings anywhere in the part
        ' number, so one matching part is enough to make fType "F".
        If hasCustomGlass(unitBOM) Then

            heavy = "H"
            ' unit is "U" for a complete unit and "G" for any other glazing option.
            unit = IIf(optGlazedKD = "Complete Unit", "U", "G")
            Dim fType As String = "N"
            Dim heavyQty As Single = 0
            Dim sheetQty As Single = 0
            For j As Integer = 0 To unitBOM.BomItemCount - 1
                If _Left(unitBOM(j).Name, 4) = "TEMP" Then
                    For i As Integer = 0 To unitBOM(j).ItemCount - 1
                        Dim part As String = unitBOM(j)(i).Part
                        Dim Q As Single = unitBOM(j)(i).Qty
                        If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then heavyQty += Q
                        If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then sheetQty += Q
                        If InStr(part, "EFP") > 0 _
                        Or InStr(part, "EM") > 0 _
                        Or InStr(part, "NH") > 0 _
                        Or InStr(part, "NF") > 0 _
                        Or InStr(part, "HS") > 0 _
                        Or InStr(part, "HC") > 0 _
                        Or InStr(part, "EHP") > 0 _
                        Or InStr(part, "NC") > 0 _
                        Or InStr(part, "RADIUS") > 0 Then fType = "F"

                    Next
                End If
            Next
            fab = fType
            LHeavy = heavyQty
            uheavy = sheetQty
            LSheets = PanelCount().ToString
        Else
            heavy = ""
            unit = ""
            fab = ""

            LHeavy = 0
            uheavy = 0
            LSheets = 0

        End If
        ' The two-points flag is stored as "1" or an empty string, not "0".
        Dim p1p2 As String = IIf(ckTwoPoints.Checked, "1", "")
        dbConfigUpdateDetails(serial, col, gls, uh, norrevo, Lstk, LFab, heavy, unit, fab, LHeavy, uheavy, LSheets, pType, strike, rip, curb_add, multiplier, lWt, p1p2, prodDetail)
    End Sub
    ''' <summary>
    ''' Stops on help-box errors or when the colour starts with "PC", confirms, then saves silently
    ''' before taking a new serial for the Direct Glass copy.
    ''' </summary>
    Private Sub saveAsDirectGlass()
        If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
        If _Left(cmbColor.Text, 2) = "PC" Then
            MsgBox("Powder Coated color options are not translatable to Direct Glass", MsgBoxStyle.OkCancel, "Error")
            Exit Sub
        End If

        Dim why As String = "This will convert the configuration into a Direct Order consisting of " & _
                            "a list of hardware and a list of glass requirments"
        If MsgBox(why, MsgBoxStyle.OkCancel, "Are You Sure ?") = MsgBoxResult.Cancel Then Exit Sub

        saveThis(True)
        Dim newSerial As Long = dbGetNextSerial
        Dim saveAsFile As String = tmpPath & newSerial & ".xml"
        If newSerial > 0 Then
            ' The modified description is cleared during conversion and restored once the new
            ' order exists.
            Dim tmpDescription As String = modifiedDescription
            modifiedDescription = ""

            ' building direct glass class tDirect
            Dim UItems As New tDirect
            Dim alHdw As New List(Of hdwItem)
            Dim alGls As New List(Of glsLite)

            '*** get hardware items
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                ' Setup and door-assembly groups are tested first, so they always become hardware
                ' lines (quantity rounded to 3 decimals); other groups starting with "T" or "S"
                ' each add one glass lite.
                If isSetup(unitBOM(i).Name) Or isDoorAssy(unitBOM(i).Name) Then
                    For j As Integer = 0 To unitBOM(i).ItemCount - 1
                        Dim oHdw As New hdwItem
                        oHdw.part = unitBOM(i)(j).Part
                        oHdw.desc = unitBOM(i)(j).Desc
                        oHdw.quantity = Math.Round(unitBOM(i)(j).Qty, 3)
                        oHdw.UOM = unitBOM(i)(j).Uom

                        ' this subroutine will separate the leng info or handle info and will 
                        ' suppress the color and will suppress # of walls from the description
                        SeparateDescriptionForDirectOrder(unitBOM(i)(j), oHdw, cmbColor.Text)
                        alHdw.Add(oHdw)
                    Next
                ElseIf _Left(unitBOM(i).Name, 1) = "T" Or _Left(unitBOM(i).Name, 1) = "S" Then
                    Dim oGls As New glsLite
                    oGls = unitBOM(i).GlassLite
                    alGls.Add(oGls)
                End If
            Next

            UItems.hardware = alHdw.ToArray
            UItems.panels = alGls.ToArray


            ' save 
            DirectConfigSave(saveAsFile, UItems)

            ' save to database
            Call dbConfigInsert(newSerial, saveAsFile, "Direct Glass", SerialNum)
            Call dbConfigUpdateCustomer(newSerial, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)

            updateUnitDetails(newSerial)


            CalculateDirectGlassBOM(UItems)
            SaveBOM(newSerial, "Direct")

            Dim attachmessage As String = ""
            If dbl(dbAttachCount(SerialNum)) > 0 Then
                dbCopyAttachments(SerialNum, newSerial)
                attachmessage = " with Attachments included"
            End If


            ' The original is marked converted and locked only when its status is neither docs nor
            ' shipped; shipped or documented orders stay as they are.
            If Not MyOrder(2) = Status.docs And Not MyOrder(2) = Status.shipped Then
                dbConfigUpdateStatusConverted(SerialNum, newSerial)
                OK_toMaintain = False
                setForm_OK_toMaintain()
            End If
            MsgBox("This order has been converted to a Direct Glass order" & attachmessage & vbNewLine _
                   & "New Serial number is : " & newSerial, MsgBoxStyle.Information, newSerial & " Created")
            ' Only the in-memory order records the new serial here.
            MyOrder(74) = newSerial
            modifiedDescription = tmpDescription

        End If
        Display()
    End Sub
#Region "PDF"

    ''' <summary>
    ''' Each PDF button passes its document kind to createPdf with the same True flag.
    ''' </summary>
    Private Sub btnLoad_Click_1(sender As Object, e As EventArgs) Handles btnLoad.Click
        createPdf(pdfs.Load, True)
    End Sub

    Private Sub btnProd_Click(sender As Object, e As EventArgs) Handles btnProd.Click

        createPdf(pdfs.Prod, True)

    End Sub

    Private Sub btnGlass_Click(sender As Object, e As EventArgs) Handles btnGlass.Click
        createPdf(pdfs.Glass, True)
    End Sub
    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(pdfs.Label, True)
    End Sub
    Private Sub btnQuote_Click(sender As Object, e As EventArgs) Handles btnQuote.Click
        createPdf(pdfs.Quote, True)
    End Sub


#Region "quote information"
    ''' <summary>
    ''' Grows the array by one with ReDim Preserve; starting from myData(-1), whose UBound is -1,
    ''' the first value lands at index 0.
    ''' </summary>
    Private Sub addQuoteData(ByRef myData() As String, ByVal val As String)
        Dim N As Integer = UBound(myData)
        ReDim Preserve myData(N + 1)
        myData(N + 1) = val
    End Sub
    Private Function collectQuoteData() As String()
        Dim myData(-1) As String
        Dim oS() As String
        Dim col As String = ""
        Dim lock As String = ""

        Dim IHA = -1
        With unitBOM
            ' Adds the description of each BOM part whose text before the first "-" is exactly
            ' "HA"; "HA-12" matches, "HAX-1" does not.
            For i As Integer = 0 To .BomItemCount - 1
                For j As Integer = 0 To .Item(i).ItemCount - 1
                    oS = Split(.Item(i)(j).Part, "-")
                    If oS(0) = "HA" Then
                        addQuoteData(myData, .Item(i)(j).Desc)
                    End If
                Next
            Next
        End With
        ' Equal base and wall options give one combined line, otherwise one line per side not set
        ' to "Nothing"; both "Nothing" adds none.
        If optPanelInstallB <> "Nothing" Or optPanelInstallW <> "Nothing" Then
            If optPanelInstallB = optPanelInstallW Then
                addQuoteData(myData, "Panel Mounting: " & optPanelInstallB)
            Else
                If optPanelInstallB <> "Nothing" Then addQuoteData(myData, "Panel Mounting - Base: " & optPanelInstallB)
                If optPanelInstallW <> "Nothing" Then addQuoteData(myData, "Panel Mounting - Wall: " & optPanelInstallW)
            End If
        End If
        addQuoteData(myData, "Door Striker: " & sealOpt_toString(optDoorStriker))
        addQuoteData(myData, "Door Sweep: 1/4 Door Sweep")
        If AtlCurbOpt = AtlCurbOpts.Dam Then
            addQuoteData(myData, "Door Dam: Half Moon Threshold")
        ElseIf AtlCurbOpt = AtlCurbOpts.Full Then
            addQuoteData(myData, "Full Curb Threshold")
        ElseIf AtlCurbOpt = AtlCurbOpts.Lip Then
            addQuoteData(myData, "Door Adjusted for 1/4"" Lip")
        End If
        If curbLeveler Then addQuoteData(myData, String.Format("Curb Leveler ripped to {0}", curbLevelVal))
        If optNORREVO Then addQuoteData(myData, "NORREVO Glass Protection")
        ' The blank entry separates the option lines from the fixed door-width note.
        addQuoteData(myData, "")
        addQuoteData(myData, "The Caribbean 28"" standard door width is equivalent to")
        addQuoteData(myData, "  the industry standard 30"" framed doors &/or semi frameless doors.")

        Return myData
    End Function
    ''' <summary>
    ''' Customer-list and customer-net roles use label price × multiplier when both are numeric and
    ''' pass that multiplier on, e.g. "1000" and "0.5" give 500 with 0.5. Otherwise the list role
    ''' uses the label price with 1 and the net role uses the BOM net price with 0. Other roles use
    ''' MyOrder(21) for stock, MyOrder(22) for docs, or the BOM net price, each with 0.
    ''' </summary>
    Private Function collectQuotePrice() As String
        Dim panelcost As Single = PanelCount() * getItemPrice("T-NORREVO-CUBE")  ' don't use BOM because could be customer list version

        If RoleIsCustomerList() Then
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                Dim p As Single = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
                Return norrevoDifference(p, panelcost, dbl(txtMultiplier.Text))
            Else
                Dim p As Single = dbl(lblPrice.Text)
                Return norrevoDifference(p, panelcost, 1)
            End If
        ElseIf RoleIsCustomerNet() Then
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                Dim p As Single = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
                Return norrevoDifference(p, panelcost, dbl(txtMultiplier.Text))
            Else
                Dim p As Single = unitBOM.BomNetPrice
                Return norrevoDifference(p, panelcost, 0)
            End If
        Else
            If MyOrder(2) = Status.stock Then
                Dim p As Single = CSng(MyOrder(21)) ' net price
                Return norrevoDifference(p, panelcost, 0)
            ElseIf MyOrder(2) = Status.docs Then
                Dim p As Single = CSng(MyOrder(22)) 'quote price 
                Return norrevoDifference(p, panelcost, 0)
            Else
                Dim p As Single = unitBOM.BomNetPrice
                Return norrevoDifference(p, panelcost, 0)
            End If
        End If
    End Function

#End Region

#End Region

End Class
