Imports QE_Creator.m3dPanel

Partial Public Class frmEuroBypass
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which edge of the door txtDH refers to once the level changes: "Yes" left, "No" right.
    ''' </summary>
    Private al As String = ""
    ''' <summary>
    ''' Filled by updateUnitDetails: heavy is "T" for custom glass, raised to "H" when any TEMP part
    ''' contains TG-38 or TG-12, and "" otherwise; fab is "F" when a fabrication code is found, "N"
    ''' for custom glass without one, and "" otherwise. mnuSubmit_Click joins the two into
    ''' leadTimes, so updateUnitDetails must run before they are read.
    ''' </summary>
    Dim heavy, fab As String
    ''' <summary>
    ''' Filled by ShowProjectDetail from dbProject once a project quote is saved. createNew reads
    ''' element 2 as the builder; while it is unset, that read throws and the builder is blanked.
    ''' </summary>
    Dim Project() As String

#Region " Menus "
    Private Sub mnuNew_Click(sender As Object, e As EventArgs) Handles mnuNew.Click, btnNew.Click
        createNew()
    End Sub

    Private Sub mnuConvertDirect_Click(sender As Object, e As EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub

    Private Sub mnuExport_Click(sender As Object, e As EventArgs) Handles mnuExport.Click
        If hasErrors() Then Exit Sub
        saveEuroBypass()
    End Sub

    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click
        openEuroBypass()
    End Sub

    Private Sub mnuReset_Click(sender As Object, e As EventArgs) Handles mnuReset.Click
        euroBypassReset()
        loadDefaults()
        Display()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
        ' Dispose follows Close so that the next use of this default form instance builds a fresh
        ' one.
        Me.Dispose()
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
        frmEuroOptions.ShowDialog()
        ' Disposing the default instance after the dialog closes means the next call opens a new
        ' form with freshly loaded values; Display then redraws in case options changed.
        frmEuroOptions.Dispose()
        Display()
    End Sub

    Private Sub mnuDefaults_Click(sender As Object, e As EventArgs) Handles mnuDefaultView.Click
        frmEuroDefaults.CustomerNumber = tCust1.Text
        frmEuroDefaults.ShowDialog()
        frmEuroDefaults.Dispose()
        Display()
    End Sub

    Private Sub mnuAttach_Click(sender As Object, e As EventArgs) Handles mnuAttach.Click
        ' A silent save runs first, so a new configuration is inserted under its serial before
        ' attachments are tied to it.
        saveThis(True)
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        ' The caption shows the current attachment count, for example "Attachments(3)".
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub mnuViewGlass_Click(sender As Object, e As EventArgs) Handles mnuViewGlass.Click
        ' Programmers can open the view even while the help box reports errors.
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateEuroBypassParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub

    Private Sub mnuViewBom_Click(sender As Object, e As EventArgs) Handles mnuViewBom.Click
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateEuroBypassParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub

    Private Sub mnuSubmit_Click(sender As Object, e As EventArgs) Handles mnuSubmit.Click
        ' Saving comes before the error check; saveThis itself stops without writing when the help
        ' box holds ERRORS.
        saveThis(True)
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" OrElse tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", vbCritical)
            Exit Sub
        End If
        ' Must come before the leadTimes and isThin assignments below, because it sets heavy and
        ' fab.
        updateUnitDetails()
        frmSalesOrder.thisPO = tPO.Text
        frmSalesOrder.thisBuilder = tBuilder.Text
        frmSalesOrder.leadTimes = heavy & fab
        frmSalesOrder.thisPrice = unitBOM.BomNetPrice
        ' Status 10 is the value this form sets when a quote is locked in, with the quoted price
        ' stored in slot 21. A quoted order is therefore submitted at that price rather than the
        ' current BOM price.
        If CDbl(MyOrder(2)) = 10 Then frmSalesOrder.thisPrice = MyOrder(21)
        frmSalesOrder.thisNORREVO = optNORREVO
        frmSalesOrder.thisBOM = unitBOM
        frmSalesOrder.thisCust = customer
        frmSalesOrder.thisOrder = MyOrder
        frmSalesOrder.thisSerial = SerialNum
        frmSalesOrder.restrictItemize = False
        frmSalesOrder.isThin = heavy = "T"
        frmSalesOrder.hasPC = PowderCoat(cmbColor.Text)
        frmSalesOrder.ShowDialog()

        ' The first matching branch wins. An in-house order that was just created is reloaded from
        ' the database and its BOM, glass, image and quote PDF are stored. Other created orders
        ' only get status 2 locally. Statuses 8 (for a CSR) and 9 also lock the form.
        If inhouse And frmSalesOrder.createdThis Then
            MyOrder = dbConfig(SerialNum)
            Display()
            SaveBOM(SerialNum, "EuroBypass")
            SaveGlass(SerialNum, True)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            If Not quoteAttached(SerialNum) Then saveQuotePdf(False)
            OK_toMaintain = False
        ElseIf frmSalesOrder.createdThis Then
            MyOrder(2) = 2
            OK_toMaintain = False
        ElseIf CDbl(MyOrder(2)) = 8 And RoleIsCSR() Then
            OK_toMaintain = False
        ElseIf CDbl(MyOrder(2)) = 9 Then
            OK_toMaintain = False
        End If
        ' PO and builder are copied back even when no order was created, since they may have been
        ' edited in the dialog. This has to happen before Dispose releases its controls.
        tPO.Text = frmSalesOrder.tPO.Text
        tBuilder.Text = frmSalesOrder.tBuilder.Text
        frmSalesOrder.Dispose()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
    End Sub

    Private Sub mnuCustomer_Click(sender As Object, e As EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        selectCustomer()
        Display()
    End Sub

    Private Sub tCust1_TextChanged(sender As Object, e As EventArgs) Handles tCust1.TextChanged
        ' The name is looked up again on every change of the number, whether typed or set by
        ' selectCustomer.
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub

    Private Sub selectCustomer()
        frmCustomer.cust = tCust2.Text
        ' When no location is entered, the user's location from MyUser(5) is offered.
        frmCustomer.cloc = IIf(tLoc.Text = "", MyUser(5), tLoc.Text)
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' If the customer array is unset or has fewer than four entries, for example when the
        ' dialog is cancelled, the exception is swallowed and both fields keep their values.
        Try
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Order "
    Private Sub createNew()
        If Not hasErrors() Then
            ' A new configuration is only offered when there are no errors. The help-box message
            ' appears in that case, and a No answer also cancels.
            If MsgBox("Are you sure you want to create a new configuraton like this one ?", vbYesNo, "Create New") = vbNo Then Exit Sub
        Else
            Exit Sub
        End If
        ' Attachments are copied from the old serial before SerialNum is reassigned, because
        ' SerialNum is still the source at this point.
        dbConfigInactive(SerialNum)
        Dim nextSerial As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then dbCopyAttachments(SerialNum, nextSerial)
        SerialNum = nextSerial
        ' The "new" tag makes the next saveThis insert a database row instead of updating one.
        ' saveThis clears the tag after the insert.
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = SerialNum
        ' In-house users keep the PO on the copy; for everyone else it is cleared.
        If Not inhouse Then tPO.Text = ""
        Try
            tBuilder.Text = Project(2)
        Catch ex As Exception
            tBuilder.Text = ""
        End Try
        Display()
    End Sub

    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        ' InStr returns the match position, and any non-zero position counts as True. Searching
        ' for "ERROR" also catches "ERRORS".
        If InStr(txtHelp.Text, "ERROR") Then
            If Not silent Then MsgBox("Check the help box for identified issues", vbCritical, "Correct Errors")
            Return True
        End If
        Return False
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If hasErrors() Then Exit Sub
        saveThis(False)
    End Sub

    Private Sub saveThis(Optional silent As Boolean = False)
        Dim fileName As String = tmpPath & SerialNum.ToString & ".xml"
        ' Full saves happen only for a real serial on an editable form. Otherwise, unless the
        ' status is 1, only the glass data and the picture are refreshed.
        If SerialNum > 0 And OK_toMaintain Then
            If silent OrElse MsgBox("Save Changes", vbYesNo, "EuroBypass") = vbYes Then
                If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
                If unitBOM Is Nothing Then Exit Sub
                Dim existing As String() = dbConfig(SerialNum)
                ' A missing stored status skips this check. If the stored status differs from the
                ' one loaded here, someone else changed it, and the save stops.
                If existing(2) IsNot Nothing Then
                    If MyOrder(2) <> existing(2) Then
                        ' Writing "ERRORS" into the help box makes hasErrors true, so later saves,
                        ' exports and submits are blocked until the form is reloaded.
                        txtHelp.Text = String.Format("ERRORS{0}! Status changed to {1} by {2} at {3}", vbNewLine, Status_toString(CInt(existing(2)), existing(68)), existing(9), existing(10))
                        Exit Sub
                    End If
                End If
                ' The XML goes to tmpPath first, and the database row is then inserted or updated
                ' from that file.
                EuroBypassConfigSave(fileName)
                If ssSerial.Tag = "new" Then
                    dbConfigInsert(SerialNum, fileName, "EuroBypass", "")
                    dbConfigActive(SerialNum)
                    ssSerial.Tag = ""
                Else
                    dbConfigUpdate(SerialNum, fileName)
                End If
                dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
                updateUnitDetails()
                SaveBOM(SerialNum, "EuroBypass")
                SaveGlass(SerialNum, True)
                PB1.Image = Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
                ' Reloading the row keeps MyOrder in step with what was just stored, including its
                ' status.
                MyOrder = dbConfig(SerialNum)
            End If
        ElseIf Not MyOrder(2) = 1 Then
            SaveGlass(SerialNum, OK_toMaintain)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
        End If
    End Sub

    Private Sub btnReviseDate_Click(sender As Object, e As EventArgs) Handles btnReviseDate.Click
        ' Yes opens the date revision, No leaves things as they are, and Cancel starts cancelling
        ' the order.
        Dim response As MsgBoxResult = MsgBox("Yes - Change Dates" & vbNewLine & "No - Do Nothing" & vbNewLine & "Cancel - Cancel Order", MsgBoxStyle.YesNoCancel, "Change or Cancel")
        If response = MsgBoxResult.Yes Then
            frmReviseDate.ShowDialog()
            frmReviseDate.Dispose()
        ElseIf response = MsgBoxResult.Cancel Then
            frmCancelAfterOrder.TID = MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            ' complete has to be read before Dispose. A finished cancellation closes this form.
            If frmCancelAfterOrder.complete Then Me.Close()
            frmCancelAfterOrder.Dispose()
        End If
    End Sub

    Private Sub updateUnitDetails(Optional serial As Long = 0)
        ' A serial of 0 means the current one; saveAsDirectGlass passes its new serial instead.
        If serial = 0 Then serial = SerialNum
        Dim col As String = cmbColor.Text
        Dim gls As String = cmbGlass.Text
        Dim norrevo As String = IIf(ckNORREVO.Checked, "1", "0")
        Dim stock As String = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        Dim fabdoor As String = IIf(ckFabDoor.Checked, "1", "0")
        Dim shlr As String = IIf(ckHandleLeft.Checked, "Shower Head Left", "Shower Head Right")
        Dim thick As String = "0", thick2 As String = "0", count As String = "0"
        Dim unit As String = ""
        ' Powder-coat colours get the "PC_" prefix only once, so a name that already contains "PC"
        ' stays as it is.
        If PowderCoat(col) And InStr(col, "PC") = 0 Then col = "PC_" & col
        If optGlazedKD = "Glass Only" Then col = ""
        If optGlazedKD = "Hardware Only" Then gls = "KD"
        ' The TEMP blocks are totalled by substring match. For example, a part containing "TG-38"
        ' with Qty 2 plus one containing "TG-14" with Qty 1 give thick 2, thick2 1 and heavy "H".
        ' Because the match is by substring, a code such as "EM" anywhere in a part name sets fab
        ' to "F".
        If hasCustomGlass(unitBOM) Then
            heavy = "T"
            unit = IIf(optGlazedKD = "Complete Unit", "U", "G")
            Dim t1 As Single = 0, t2 As Single = 0
            fab = "N"
            For b As Integer = 0 To unitBOM.BomItemCount - 1
                If _Left(unitBOM(b).Name, 4) = "TEMP" Then
                    For x As Integer = 0 To unitBOM(b).ItemCount - 1
                        Dim part As String = unitBOM(b)(x).Part
                        If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then t1 += unitBOM(b)(x).Qty : heavy = "H"
                        If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then t2 += unitBOM(b)(x).Qty
                        If InStr(part, "EFP") > 0 Or InStr(part, "EM") > 0 Or InStr(part, "NH") > 0 Or InStr(part, "NF") > 0 Or InStr(part, "HS") > 0 _
                            Or InStr(part, "HC") > 0 Or InStr(part, "EHP") > 0 Or InStr(part, "NC") > 0 Or InStr(part, "RADIUS") > 0 Then fab = "F"
                    Next
                End If
            Next
            ' The Single totals become text when assigned to the string fields.
            thick = t1 : thick2 = t2 : count = BP_panelCount().ToString
        Else
            heavy = "" : fab = ""
        End If
        dbConfigUpdateDetails(serial, col, gls, txtDH.Text, norrevo, stock, fabdoor, heavy, unit, fab, thick, thick2, count, "S8", shlr, "0", "0", unitBOM.Qty, BomWeight(unitBOM), "", prodDetail)
    End Sub

    Private Sub saveAsDirectGlass()
        If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
        If _Left(cmbColor.Text, 2) = "PC" Then
            ' The dialog has OK and Cancel buttons, but both lead to the exit.
            MsgBox("Powder Coated color options are not translatable to Direct Glass", MsgBoxStyle.OkCancel, "Error")
            Exit Sub
        End If
        If MsgBox("This will convert the configuration into a Direct Order consisting of a list of hardware and a list of glass requirments", MsgBoxStyle.OkCancel, "Are You Sure ?") = MsgBoxResult.Cancel Then Exit Sub

        ' The current configuration is saved before it is copied, so the source row is up to date.
        saveThis(True)
        Dim newSerial As Long = dbGetNextSerial()
        If newSerial <= 0 Then Exit Sub
        Dim saveAsFile As String = tmpPath & newSerial & ".xml"
        ' The description is set aside while the direct order is built and restored after the
        ' conversion, so this form keeps it.
        Dim tmpDescription As String = modifiedDescription
        modifiedDescription = ""
        Dim UItems As New tDirect
        Dim alHdw As New List(Of hdwItem)
        Dim alGls As New List(Of glsLite)
        ' Setup and door-assembly blocks are checked first and become hardware lines, with
        ' quantities rounded to 3 decimals. Any other block whose name starts with T or S adds its
        ' GlassLite as a panel. All remaining blocks are left out.
        For b As Integer = 0 To unitBOM.BomItemCount - 1
            If isSetup(unitBOM(b).Name) Or isDoorAssy(unitBOM(b).Name) Then
                For j As Integer = 0 To unitBOM(b).ItemCount - 1
                    Dim oHdw As New hdwItem
                    oHdw.part = unitBOM(b)(j).Part
                    oHdw.desc = unitBOM(b)(j).Desc
                    oHdw.quantity = Math.Round(unitBOM(b)(j).Qty, 3)
                    oHdw.UOM = unitBOM(b)(j).Uom
                    SeparateDescriptionForDirectOrder(unitBOM(b)(j), oHdw, cmbColor.Text)
                    alHdw.Add(oHdw)
                Next
            ElseIf _Left(unitBOM(b).Name, 1) = "T" Or _Left(unitBOM(b).Name, 1) = "S" Then
                alGls.Add(unitBOM(b).GlassLite)
            End If
        Next
        UItems.hardware = alHdw.ToArray
        UItems.panels = alGls.ToArray
        DirectConfigSave(saveAsFile, UItems)
        ' The original serial is passed with the new Direct Glass row, which links the two.
        dbConfigInsert(newSerial, saveAsFile, "Direct Glass", SerialNum)
        dbConfigUpdateCustomer(newSerial, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
        updateUnitDetails(newSerial)
        CalculateDirectGlassBOM(UItems)
        SaveBOM(newSerial, "Direct")
        Dim attachmessage As String = ""
        If dbl(dbAttachCount(SerialNum)) > 0 Then
            dbCopyAttachments(SerialNum, newSerial)
            attachmessage = " with Attachments included"
        End If
        ' Except under status 4 or 5, the original is marked as converted and the form is locked.
        If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
            dbConfigUpdateStatusConverted(SerialNum, newSerial)
            OK_toMaintain = False
            setForm_OK_toMaintain()
        End If
        MsgBox("This order has been converted to a Direct Glass order" & attachmessage & vbNewLine & "New Serial number is : " & newSerial, MsgBoxStyle.Information, newSerial & " Created")
        ' Slot 74 is given the new serial so that Display can show it.
        MyOrder(74) = newSerial
        modifiedDescription = tmpDescription
        Display()
    End Sub
#End Region

#Region " Handles & Outputs "
    Private Sub cmbBar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBarL.SelectedIndexChanged, cmbBarR.SelectedIndexChanged
        ' Reads the bar and sets its known sizes; the mapping follows the bar list order.
        Dim ps As DimensionBox = IIf(sender Is cmbBarL, txtPSL, txtPSR)
        Dim tb As DimensionBox = IIf(sender Is cmbBarL, txtTBL, txtTBR)
        Dim hole As ComboBox = IIf(sender Is cmbBarL, cmbHoleL, cmbHoleR)
        ' Each selection starts from the same state: every field disabled and the hole at "7/16".
        ' Individual cases then enable what the user may change. For example, index 12 gives PS 8,
        ' TB 0 and an editable hole. An index outside 0 to 22, such as -1, keeps the previous
        ' sizes.
        ps.Enabled = False
        tb.Enabled = False
        hole.Enabled = False
        hole.Text = "7/16"
        Select Case CType(sender, ComboBox).SelectedIndex
            Case 0, 2
                ps.Text = 0 : tb.Text = 18
            Case 1, 3
                ps.Text = 0 : tb.Text = 24
            Case 4, 5
                ps.Text = 0 : tb.Text = 0
            Case 6
                ps.Text = 0 : tb.Text = 18 : tb.Enabled = True : hole.Enabled = True
            Case 7
                ps.Text = 0 : tb.Text = 0 : hole.Enabled = True
            Case 8
                ps.Text = 8 : tb.Text = 0 : hole.Enabled = True : ps.Enabled = True
            Case 9
                ps.Text = 0 : tb.Text = 0 : hole.Text = "1 7/8"
            Case 10 To 15
                ps.Text = 8 : tb.Text = 0 : hole.Enabled = True
            Case 16 To 21
                ps.Text = 6 : tb.Text = 0 : hole.Enabled = True
            Case 22
                ps.Text = 0 : tb.Text = 0 : hole.Text = 0
        End Select
        centerHandle()
        Display()
    End Sub

    Private Sub txtTotal_DoubleClick(sender As Object, e As EventArgs) Handles txtTotal.DoubleClick
        ' Double-clicking copies the door width into the total.
        txtTotal.Text = txtDW.Text
        Display()
    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        ' The help box never keeps focus; it passes focus forward to the next tab stop without
        ' wrapping.
        SelectNextControl(ActiveControl, True, True, True, False)
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        createPdf(pdfs.Load)
    End Sub

    Private Sub btnProd_Click(sender As Object, e As EventArgs) Handles btnProd.Click
        createPdf(pdfs.Prod)
    End Sub

    Private Sub btnGlass_Click(sender As Object, e As EventArgs) Handles btnGlass.Click
        createPdf(pdfs.Glass)
    End Sub

    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(pdfs.Label)
    End Sub

    Private Sub btnQuote_Click(sender As Object, e As EventArgs) Handles btnQuote.Click
        createPdf(pdfs.Quote)
    End Sub

    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
        ShowProjectDetail()
    End Sub

    Private Sub btnTransaction_Click(sender As Object, e As EventArgs) Handles btnTransaction.Click
        frmAssemblyStatus.Serial = CStr(SerialNum)
        frmAssemblyStatus.ShowDialog()
        frmAssemblyStatus.Dispose()
    End Sub

    Private Sub addQuoteData(ByRef myData() As String, ByVal val As String)
        ' UBound of the empty array {} is -1, so the first value goes to index 0. Every call
        ' resizes and copies the array.
        Dim x = UBound(myData)
        ReDim Preserve myData(x + 1)
        myData(x + 1) = val
    End Sub

    Private Function collectQuoteData() As String()
        Dim qdata() As String = {}
        addQuoteData(qdata, "Door: " & cmbDoor.Text)
        If cmbBarL.Text <> "" Then addQuoteData(qdata, "Handle Panel 1: " & cmbBarL.Text)
        If cmbBarR.Text <> "" Then addQuoteData(qdata, "Handle Panel 2: " & cmbBarR.Text)
        ' The sweep is listed only while its checkbox is both visible and checked.
        If ckSweep.Visible And ckSweep.Checked Then addQuoteData(qdata, "Door Sweep")
        If optNORREVO Then addQuoteData(qdata, "NORREVO Glass Protection")
        Return qdata
    End Function

    Private Function collectQuotePrice() As String
        ' X is the NORREVO cost for the whole unit: the panel count times the item price, for
        ' example 4 × 20 = 80.
        Dim X As Single = PanelCount() * getItemPrice("T-NORREVO-CUBE")
        If RoleIsCustomerList() Or RoleIsCustomerNet() Then
            ' Customer roles see the price scaled by the multiplier, and that multiplier also
            ' serves as the discount. For example, price 1000, multiplier 0.5 and X 80, without
            ' NORREVO, give "500.00  ( 540.00 with NORREVO )*".
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                Return norrevoDifference(dbl(lblPrice.Text) * dbl(txtMultiplier.Text), X, dbl(txtMultiplier.Text))
            ElseIf RoleIsCustomerList() Then
                Return norrevoDifference(dbl(lblPrice.Text), X, 1.0)
            Else
                Return norrevoDifference(unitBOM.BomNetPrice, X)
            End If
        ElseIf MyOrder(2) = 10 Then
            Return norrevoDifference(dbl(MyOrder(21)), X)
        ElseIf MyOrder(2) = 4 Then
            Return norrevoDifference(dbl(MyOrder(22)), X)
        Else
            Return norrevoDifference(unitBOM.BomNetPrice, X)
        End If
    End Function

    Private Function norrevoDifference(ByVal thisprice As Single, ByVal DFIamount As Single, Optional ByVal discount As Single = 0) As String
        ' A discount of 0 means the BOM's own discount is used, with no "*" marker. Any explicit
        ' discount, including the 1.0 passed for list pricing, adds the "*". The "#.00" format has
        ' no leading zero, so 0.5 prints as ".50".
        Dim unitDisc As Single = IIf(discount = 0, unitBOM.Discount, discount)
        Dim discMark As String = IIf(discount = 0, "", "*")
        If optNORREVO Then
            Return thisprice.ToString("#.00") & " ( " & (thisprice - DFIamount * unitDisc).ToString("#.00") & " without NORREVO )" & discMark
        Else
            Return thisprice.ToString("#.00") & "  ( " & (thisprice + DFIamount * unitDisc).ToString("#.00") & " with NORREVO )" & discMark
        End If
    End Function

    Private Function createPdf(ByVal pdf As pdfs, Optional ByVal show As Boolean = True) As String
        ' Every output saves first. When errors remain, callers get an empty file name.
        saveThis(True)
        If hasErrors(False) Then Return ""
        PB1.Image = Camera.Bmp

        Dim i As String = MyOrder(14)
        ' With slot 15 empty the date reads "not ordered"; otherwise the date in slot 19 is
        ' printed as M/d/yy.
        Dim d As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
        Dim m As String = cmbColor.Text & " / " & cmbGlass.Text
        If optGlazedKD = "Glass Only" Then
            m = cmbGlass.Text
        ElseIf optGlazedKD = "Hardware Only" Then
            m = cmbColor.Text
        End If
        Dim mp As String = MyOrder(20)
        Dim t As String = "Euro Bypass Custom Ordering : "
        Dim mq As String = dbl(MyOrder(35))
        Dim c1 As String = "(" & tCust1.Text & ") " & tCust2.Text
        Dim nt As String = customer(15)
        ' Help text is turned into "||" line breaks, with an indent after each sentence and the
        ' "ATTENTION :" heading removed. The leading "||" is added only when additional notes come
        ' before it.
        Dim h As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") & txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
        Dim hinge As String = IIf(ckHandleLeft.Checked, "Shower Head Left", "Shower Head Right")

        If Ordered_Status() Then
            ' Ordered units print from the stored BOM, but any current glass lite replaces the
            ' stored one at the same block index. This relies on both BOMs listing their blocks in
            ' the same order.
            Dim localbom As qeBOM = loadBOM(SerialNum)
            For n = 0 To unitBOM.BomItemCount - 1
                If unitBOM(n).GlassLite IsNot Nothing Then localbom(n).GlassLite = unitBOM(n).GlassLite
            Next
            unitBOM = localbom
            SaveGlass(SerialNum, OK_toMaintain)
        End If

        Dim Filename As String = ""
        If pdf = pdfs.Load Then
            Filename = mPdfCreate.CreateLoadSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, hinge, nt, 1)
        ElseIf pdf = pdfs.Prod Then
            Filename = CreateProdSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, hinge, nt, 0, False, False)
        ElseIf pdf = pdfs.Glass Then
            Filename = CreateGlassSheet_M(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, mq, hinge, nt)
        ElseIf pdf = pdfs.Label Then
            Filename = CreateUnitLabels(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, nt, False, False)
        ElseIf pdf = pdfs.Quote Then
            Filename = CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, m, PB1.Image, unitBOM, t, tCust1.Text, collectQuoteData(), collectQuotePrice(), additionalNotes & h)
        End If
        ' A failure to open the viewer is ignored, and the file name is still returned.
        Try
            If show Then openLink(Filename)
        Catch ex As Exception
        End Try
        Return Filename
    End Function

    Private Sub btnMailQuote_Click(sender As Object, e As EventArgs) Handles btnMailQuote.Click
        saveThis(True)
        If hasErrors(False) Then Exit Sub
        If dbAttachCount(SerialNum) = 0 Then
            If MsgBox("Do you want to continue without customer original?", MsgBoxStyle.YesNo, "No Attachments") = MsgBoxResult.No Then Exit Sub
        End If
        ' Admins, and CSRs whose MyUser(23) is "1", may turn this into a project quote.
        ' ShowProjectDetail then does the locking, and this routine stops.
        If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
            If MsgBox("Is this a Project Quote", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ShowProjectDetail()
                Exit Sub
            End If
        End If
        If MsgBox("Quote this configuration ?" & vbCrLf & "This will lockdown all configuration options selected" & vbCrLf, MsgBoxStyle.YesNo, "Quote") = MsgBoxResult.No Then Exit Sub

        ' Converting through the "#.00" string rounds the price to cents before it is stored as
        ' the quoted price.
        Dim unitPrice As Single = unitBOM.BomNetPrice.ToString("#.00")
        dbConfigQuoted(SerialNum, unitPrice)
        ' These are the same status and price slots that mnuSubmit_Click and collectQuotePrice
        ' read for quoted orders.
        MyOrder(2) = 10
        MyOrder(21) = unitPrice
        OK_toMaintain = False
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        If Programmer() Then
            If MsgBox("Email Quote Documents?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then emailQuoteOutput(tBuilder.Text, createPdf(pdfs.Quote, False))
        End If
        saveQuotePdf(MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf & "View this copy", MsgBoxStyle.YesNo, "Show Copy") = MsgBoxResult.Yes)
    End Sub

    Private Sub saveQuotePdf(ByVal show As Boolean)
        Dim tmpFile As String = createPdf(pdfs.Quote, show)
        ' Any earlier copy under the fixed QEC_Quote name is deleted before the new PDF is copied
        ' there and attached. Each call therefore adds a fresh attachment from the same temp path.
        _kill(tmpPath & QEC_Quote)
        My.Computer.FileSystem.CopyFile(tmpFile, tmpPath & QEC_Quote)
        dbAttachInsert(SerialNum, tmpPath & QEC_Quote)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub

    Private Sub ShowProjectDetail()
        frmProjectDetail.ShowDialog()
        ' The price and saved flag must be read before Dispose releases the dialog.
        Dim prc As Single = frmProjectDetail.price
        Dim itIsSaved As Boolean = frmProjectDetail.saved
        frmProjectDetail.Dispose()
        If itIsSaved Then
            ' Project is loaded here so that createNew can carry the builder over. The project
            ' price then becomes the quoted price, with status 10 and a locked form, as in
            ' btnMailQuote_Click.
            Project = dbProject(CStr(SerialNum))
            dbConfigQuoted(SerialNum, prc)
            MyOrder(2) = CStr(10)
            MyOrder(21) = CStr(prc)
            OK_toMaintain = False
            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            btnQuote.Enabled = True
            btnProject.Visible = True
        End If
    End Sub

#End Region

End Class
