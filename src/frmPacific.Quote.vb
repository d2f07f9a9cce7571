' Handles quoting, conversion to a Direct Glass order and PDF output for the Pacific configuration
' form. updateUnitDetails reads the form controls and the current unitBOM into summary strings and
' writes them to the configuration record for a given serial. saveAsDirectGlass builds a new
' Direct Glass order from the same BOM and calls updateUnitDetails with the new serial. Each PDF
' button goes through createPdf, which saves first and stops on errors; for a quote it adds the
' option lines from collectQuoteData and the price text from collectQuotePrice and
' norrevoDifference. btnMailQuote_Click saves the quoted price, sets status 10 in MyOrder, locks
' the form and then saves the quote PDF.
Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by updateUnitDetails to "U", "G" or "" and passed on to the details update.
    ''' </summary>
    Dim unit As String

    ''' <summary>
    ''' When numeric, this text scales lblPrice in collectQuotePrice for the customer-list and
    ''' customer-net roles.
    ''' </summary>
    Friend WithEvents txtMultiplier As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A serial of 0 means the current SerialNum. saveAsDirectGlass passes its new serial instead,
    ''' so the new order gets this form's details. HH and SH are always sent as "0".
    ''' </summary>
    Private Sub updateUnitDetails(Optional serial As Long = 0)
        If serial = 0 Then serial = SerialNum
        Dim modelSizeFinsh$ = ""
        Dim modeGlass$ = ""
        Dim modelHeight$ = ""
        Dim norrevo$ = ""
        Dim stock$ = ""
        Dim fabdoor$ = ""
        Dim fabnBent$
        Dim panelStdCount$ = ""
        Dim panelHvyCount$ = ""
        Dim qty$ = ""
        Dim hingeOpt$ = ""
        Dim jambopt = ""
        Dim seal$ = ""
        Dim HH$ = "0"
        Dim SH$ = "0"
        Dim Qy$ = "1"
        Dim weight$ = ""

        modelSizeFinsh = cmbColor.Text
        modeGlass = cmbGlass.Text
        modelHeight = txtUH.Text
        ' Check boxes are encoded as the strings "1" and "0" for the database call.
        norrevo = IIf(ckNORREVO.Checked = True, "1", "0")
        ' The stock flag depends on the exact label text "Stock Door"; any other text gives "0".
        stock = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        fabdoor = IIf(ckFabDoor.Checked = True, "1", "0")
        Qy = mGlobal.unitBOM.Qty

        ' A powder coat color gets the "PC_" prefix unless its text already contains "PC", so a
        ' color X becomes "PC_X".
        If mGlobal.PowderCoat(modelSizeFinsh) And InStr(modelSizeFinsh, "PC") = 0 Then modelSizeFinsh = "PC_" & modelSizeFinsh

        ' The later lines override this default in order, so the last match wins. Heavy duty with
        ' "1/2 Unit" gives H2, deluxe gives S3, and deluxe with "1/2 Unit" gives S2. Other hinge
        ' types keep H3.
        hingeOpt = "H3"
        If mPacific.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge And mPacific.optOptionGL = "1/2 Unit" Then hingeOpt = "H2"
        If mPacific.HngType = mShowerUnit.HingeTypes.DeluxeHinge Then hingeOpt = "S3"
        If mPacific.HngType = mShowerUnit.HingeTypes.DeluxeHinge And mPacific.optOptionGL = "1/2 Unit" Then hingeOpt = "S2"

        ' A Glass Only unit sends no finish, and a Hardware Only unit sends "KD" in place of the
        ' glass.
        If mPacific.optGlazedKD = "Glass Only" Then modelSizeFinsh = ""
        If mPacific.optGlazedKD = "Hardware Only" Then modeGlass = "KD"

        ' The jamb is on the side opposite the handle: a left handle means the hinge is on the
        ' right. Without a door, or with another handle location, jambopt stays "".
        If mPacific.noDoor = False Then
            If mPacific.optHandleLocation = m3dPanel.iLoc.iLeft Then jambopt = "Hinge Right"
            If mPacific.optHandleLocation = m3dPanel.iLoc.iRight Then jambopt = "Hinge Left"
        End If
        weight = mGlobal.BomWeight(mGlobal.unitBOM)


        ' Only BOMs with custom glass get the heavy, unit, fabrication, panel count and seal
        ' values. Otherwise the zero and empty branch below is used.
        If mGlobal.hasCustomGlass(mGlobal.unitBOM) Then
            heavy = "H"
            unit = IIf(mPacific.optGlazedKD = "Complete Unit", "U", "G")

            Dim tgFab As Single = 0
            Dim tgNbt As Single = 0

            ' fabnBent starts as "N" and becomes "F" as soon as any part in a TEMP section
            ' contains one of the listed codes. These are substring tests, so "EM" matches any
            ' part number that contains those two letters.
            fabnBent = "N"
            For i As Integer = 0 To mGlobal.unitBOM.BomItemCount - 1
                If mGlobal._Left(mGlobal.unitBOM(i).Name, 4) = "TEMP" Then
                    For X As Integer = 0 To mGlobal.unitBOM(i).ItemCount - 1
                        Dim tgHrdw As String = mGlobal.unitBOM(i).Item(X).Part
                        Dim tgQty As Single = mGlobal.unitBOM(i).Item(X).Qty

                        ' TG-38 and TG-12 quantities add up to tgFab, and TG-14 and TG-316
                        ' quantities add up to tgNbt. For example, TG-38 with qty 2 and TG-14 with
                        ' qty 1 give 2 and 1.
                        If InStr(tgHrdw, "TG-38") > 0 Or InStr(tgHrdw, "TG-12") > 0 Then tgFab = tgFab + tgQty
                        If InStr(tgHrdw, "TG-14") > 0 Or InStr(tgHrdw, "TG-316") > 0 Then tgNbt = tgNbt + tgQty

                        If InStr(tgHrdw, "EFP") > 0 _
                            Or InStr(tgHrdw, "EM") > 0 _
                            Or InStr(tgHrdw, "NH") > 0 _
                            Or InStr(tgHrdw, "NF") > 0 _
                            Or InStr(tgHrdw, "HS") > 0 _
                            Or InStr(tgHrdw, "HC") > 0 _
                            Or InStr(tgHrdw, "EHP") > 0 _
                            Or InStr(tgHrdw, "NC") > 0 _
                            Or InStr(tgHrdw, "RADIUS") > 0 _
                            Then fabnBent = "F"
                    Next
                End If
            Next

            fab = fabnBent
            ' The Single counts become strings on assignment, so 2.5 is stored as "2.5".
            panelStdCount = tgFab
            panelHvyCount = tgNbt
            ' seal carries the 3D panel count, not a BOM value.
            seal = m3dPanel.PanelCount.ToString
        Else
            heavy = ""
            unit = ""
            fab = ""
            panelStdCount = 0
            panelHvyCount = 0
            seal = 0
        End If

        ' Unlike the other flags, an unchecked two-point option sends "" instead of "0".
        Dim Rail$ = IIf(ckTwoPoints.Checked = True, "1", "")


        ' The arguments are positional, so their order must match the parameter list of
        ' dbConfigUpdateDetails.
        mDataSQL.dbConfigUpdateDetails(serial, modelSizeFinsh, modeGlass, modelHeight, norrevo, stock, fabdoor, heavy, unit, fab, panelStdCount, panelHvyCount, seal, hingeOpt, jambopt, HH, SH, Qy, weight, Rail, mGlobal.prodDetail)
    End Sub

    ''' <summary>
    ''' The MsgBox results are compared by number: 6 is Yes and 2 is Cancel. No (7) falls through
    ''' and does nothing.
    ''' </summary>
    Private Sub btnReviseDate_Click(sender As Object, e As EventArgs) Handles btnReviseDate.Click

        Dim msg = "Yes - Change Dates" & vbCrLf &
                  "No - Do Nothing" & vbCrLf &
                  "Cancel - Cancel Order"
        Dim resp = MsgBox(msg, MsgBoxStyle.YesNoCancel, "Change or Cancel")

        If resp = 6 Then
            frmReviseDate.ShowDialog()
            ' Disposing the default form instance makes the next ShowDialog start from a fresh
            ' instance.
            frmReviseDate.Dispose()
        End If

        If resp = 2 Then
            ' The cancel form needs the order's TID from MyOrder(14) before it opens.
            frmCancelAfterOrder.TID = mGlobal.MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            ' This form closes only when the cancellation was completed, and the dialog is
            ' disposed either way.
            If frmCancelAfterOrder.complete = True Then Me.Close()
            frmCancelAfterOrder.Dispose()
            Exit Sub
        End If

    End Sub

    Private Sub saveAsDirectGlass()
        ' Programmer users can convert even when the help text reports ERRORS.
        If mGlobal.readyToSavePOD = False Then Exit Sub
        If InStr(txtHelp.Text, "ERRORS") > 0 And Not mDataSQL.Programmer = True Then Exit Sub

        ' The powder coat notice is shown only when the color text starts with "PC".
        If mGlobal._Left(cmbColor.Text, 2) = "PC" Then
            Dim pcmsg = "If materials are added or removed after conversion," & vbCrLf &
                        "the related Powder Coat Upcharges will need to be modified in quantity as appropriate"
            MsgBox(pcmsg, MsgBoxStyle.OkCancel, "Powder Coat Upcharges")
        End If

        Dim msg = "This will convert the configuration into a Direct Order " + "consisting of a list of hardware and a list of glass requirments"
        Dim ans = MsgBox(msg, MsgBoxStyle.OkCancel, "Are You Sure ?")
        If ans = vbCancel Then Exit Sub
        ' The current configuration is saved before its BOM is copied into the new order.
        Call saveThis(True)
        ' If no new serial is returned (0 or less), nothing is converted, but Display still runs
        ' at the end.
        Dim newDG As Long = mDataSQL.dbGetNextSerial

        Dim newPath As String = tmpPath + CStr(newDG) + ".xml"

        If newDG > 0 Then

            ' modifiedDescription is blank while the new order is built and is restored
            ' afterwards, but only on this successful path.
            Dim tmodifiedDescription$ = modifiedDescription
            modifiedDescription = ""

            Dim thisOrder As New tDirect
            Dim hdw As New List(Of hdwItem)
            Dim gls As New List(Of mShowerUnit.glsLite)

            ' Setup sections supply hardware lines, and sections whose names start with T or S
            ' supply glass lites. All other sections are skipped. isSetup is tested first, so a
            ' setup section that starts with T still counts as hardware.
            For t As Integer = 0 To unitBOM.BomItemCount - 1
                If isSetup(unitBOM(t).Name) Then

                    ' part numbers and descriptions
                    For h As Integer = 0 To unitBOM(t).ItemCount - 1
                        Dim item As New hdwItem
                        item.part = unitBOM(t).Item(h).Part
                        item.desc = unitBOM(t).Item(h).Desc
                        ' Quantities are rounded to three decimals, so 2.34567 becomes 2.346.
                        item.quantity = Math.Round(unitBOM(t).Item(h).Qty, 3)
                        item.UOM = unitBOM(t).Item(h).Uom

                        ' The item is already filled when it is passed, together with the color
                        ' text, to SeparateDescriptionForDirectOrder.
                        SeparateDescriptionForDirectOrder(unitBOM(t).Item(h), item, cmbColor.Text)

                        hdw.Add(item)
                    Next

                ElseIf mGlobal._Left(unitBOM(t).Name, 1) = "T" Or mGlobal._Left(unitBOM(t).Name, 1) = "S" Then

                    ' glass descriptions
                    Dim g As New mShowerUnit.glsLite
                    ' The new glsLite is replaced by the section's own GlassLite.
                    g = unitBOM(t).GlassLite
                    gls.Add(g)

                End If
            Next

            thisOrder.hardware = hdw.ToArray
            thisOrder.panels = gls.ToArray

            ' The steps run in this order: the order file is saved, the config row is inserted
            ' with the source serial, customer fields and unit details are written, and the BOM is
            ' calculated and saved under the new serial.
            mDirectGlass.DirectConfigSave(newPath, thisOrder)
            mDataSQL.dbConfigInsert(newDG, newPath, "Direct Glass", CStr(SerialNum))
            mDataSQL.dbConfigUpdateCustomer(newDG, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)

            ' updateUnitDetails reads this form and unitBOM, so the Direct Glass record gets the
            ' details of the source configuration.
            updateUnitDetails(newDG)
            mDirectGlass.CalculateDirectGlassBOM(thisOrder)
            mGlobal.SaveBOM(CStr(newDG), "Direct")

            Dim wattach$ = ""
            ' Attachments are copied only when the source has at least one, and the message
            ' mentions them only then.
            If dbl(mDataSQL.dbAttachCount(mGlobal.SerialNum)) > 0 Then
                mDataSQL.dbCopyAttachments(mGlobal.SerialNum, newDG)
                wattach = " with Attachments included"
            End If

            ' When MyOrder(2) is 4 or 5, the source keeps its status and stays editable. Otherwise
            ' it is marked as converted to newDG and the form is locked.
            If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
                mDataSQL.dbConfigUpdateStatusConverted(mGlobal.SerialNum, CStr(newDG))
                OK_toMaintain = False
                setForm_OK_toMaintain()
            End If

            Dim msg2 As String = "This order has been converted to a Direct Glass order" + wattach + vbNewLine + "New Serial number is : " + CStr(newDG)
            MsgBox(msg2, vbInformation, CStr(newDG) + " Created")

            ' MyOrder(74) keeps the serial of the Direct Glass order this configuration produced.
            MyOrder(74) = newDG
            modifiedDescription = tmodifiedDescription

        End If

        ' Display runs whether or not a new serial was obtained.
        Call Display()
    End Sub

    Private Sub btnLoad_Click_1(sender As Object, e As EventArgs) Handles btnLoad.Click
        ' Each output button maps to one pdfs value. createPdf saves first and opens the file it
        ' produces.
        createPdf(mPdfCreate.pdfs.Load)
    End Sub

    Private Sub btnProd_Click(sender As Object, e As EventArgs) Handles btnProd.Click
        createPdf(mPdfCreate.pdfs.Prod)
    End Sub

    Private Sub btnGlass_Click(sender As Object, e As EventArgs) Handles btnGlass.Click
        createPdf(mPdfCreate.pdfs.Glass)
    End Sub

    Private Sub btnLabel_Click(sender As Object, e As EventArgs) Handles btnLabel.Click
        createPdf(mPdfCreate.pdfs.Label)
    End Sub

    Private Sub btnQuote_Click(sender As Object, e As EventArgs) Handles btnQuote.Click
        createPdf(mPdfCreate.pdfs.Quote)
    End Sub

    Private Sub addQuoteData(ByRef myData() As String, val As String)
        ' Each call grows the array by one. Starting from {}, UBound is -1, so the first value
        ' goes to index 0.
        Dim x = UBound(myData)
        ReDim Preserve myData(x + 1)
        myData(x + 1) = val
    End Sub

    ''' <summary>
    ''' Quote lines are added in this order: customer-supplied notes, hinge and handle descriptions,
    ''' panel mounting, door seal options and NORREVO.
    ''' </summary>
    Private Function collectQuoteData() As String()
        Dim qdata() As String = {}
        Dim appliesTo As String = ""
        Dim templateNo As String = ""
        Dim cutType As Integer = -1
        Dim cutText As String = ""
        ' cuts has two slots, 0 and 1, and cutType is the index of the last match stored.
        Dim cuts(1) As String

        If optCustDoor Then addQuoteData(qdata, "Customer Supplied Door Panel")
        If optExcludeHinge Then addQuoteData(qdata, "Customer Supplied Hinges")

        ' A hinge row matches on columns 2 and 3 (pivot, standard or heavy), then on columns 1, 4
        ' and 5 (series, template, back plate). The cutout comes from column 7, or column 9 when
        ' ckAlt is checked. Any exception during the scan ends it silently with the matches found
        ' so far.
        Try
            For i As Integer = 0 To UBound(hinges)
                If hinges(i, 2) = cmbHingePivot.SelectedItem And hinges(i, 3) = cmbStdHeavy.SelectedItem Then
                    readSeriesStyle(appliesTo, templateNo)
                    If hinges(i, 1) = appliesTo And hinges(i, 4) = templateNo And hinges(i, 5) = cmbBackPlate.SelectedItem Then
                        cutType = cutType + 1
                        cuts(cutType) = IIf(ckAlt.Checked = False, hinges(i, 7), hinges(i, 9))
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        ' With no match, cutType is -1 and is clamped to 0. cuts(0) is then Nothing, none of the
        ' three names match, and cutText stays "". With two matches, the second one is used.
        If cutType < 0 Then cutType = 0
        If cuts(cutType) = "SquarePivot" Then cutText = "Square Pivot Cutout"
        If cuts(cutType) = "SquareHinge" Then cutText = "Square Cutout"
        If cuts(cutType) = "MickeyMouse" Then cutText = "Mickey Mouse Cutout"

        With unitBOM
            For j As Integer = 0 To .BomItemCount - 1
                For i As Integer = 0 To .qeBomItem(j).ItemCount - 1
                    ' The part prefix before the first "-" decides the lines: "HI" parts add their
                    ' description plus the indented cutout text, and "HA" parts add only their
                    ' description.
                    Dim itm() As String = Split(.qeBomItem(j).Item(i).Part, "-")
                    If itm(0) = "HI" Then
                        addQuoteData(qdata, .qeBomItem(j).Item(i).Desc)
                        addQuoteData(qdata, "    " & cutText)
                    End If
                    If itm(0) = "HA" Then
                        addQuoteData(qdata, .qeBomItem(j).Item(i).Desc)
                    End If
                Next
            Next
        End With

        ' Mounting is listed only when a side panel exists and at least one option is not
        ' "Nothing". Equal base and wall options give one line. Otherwise each option that is not
        ' "Nothing" gets its own line.
        If LeftPanel(0) IsNot Nothing Or RightPanel(0) IsNot Nothing Then
            If Not optPanelInstallB = "Nothing" Or Not optPanelInstallW = "Nothing" Then
                If optPanelInstallB = optPanelInstallW Then
                    addQuoteData(qdata, "Panel Mounting: " & optPanelInstallB)
                Else
                    If Not optPanelInstallB = "Nothing" Then addQuoteData(qdata, "Panel Mounting - Base: " & optPanelInstallB)
                    If Not optPanelInstallW = "Nothing" Then addQuoteData(qdata, "Panel Mounting - Wall: " & optPanelInstallW)
                End If
            End If
        End If

        ' Seal, striker, sweep and dam lines are added only when the unit has a door. The sweep
        ' size follows optOptionGL.
        If Not noDoor Then
            If Not sealOpt_toString(optHingeSeal) = "None" Then addQuoteData(qdata, "Hinge Seal: " & sealOpt_toString(optHingeSeal))
            If Not sealOpt_toString(optDoorStriker) = "None" Then addQuoteData(qdata, "Door Striker: " & sealOpt_toString(optDoorStriker))
            If Not optDoorSweep = "No Drip Sweep" Then
                If optOptionGL = "1/2 Unit" Then
                    addQuoteData(qdata, "Door Sweep: 1/2 Glass Door Sweep")
                Else
                    addQuoteData(qdata, "Door Sweep: 3/8 Glass Door Sweep")
                End If
            End If

            If optDoorDam = "Include Dam" Then addQuoteData(qdata, "Door Dam: Half Moon Threshold")
        End If
        If optNORREVO Then addQuoteData(qdata, "NORREVO Glass Protection")

        Return qdata
    End Function

    Private Function collectQuotePrice() As String
        ' The NORREVO charge scales with panels, e.g. 3 panels at 50.00 give 150.00.
        Dim X As Single = m3dPanel.PanelCount * mPacificPartsCalculation.getItemPrice("T-NORREVO-CUBE")

        ' The price source depends on the role. Customer-list and customer-net roles use lblPrice
        ' times txtMultiplier when both are numeric. Other roles use the stored quote price when
        ' MyOrder(2) is 10, MyOrder(22) when it is 4, and the BOM net price otherwise.
        If RoleIsCustomerList() Then
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                Dim price As Single = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
                ' Passing the multiplier as the discount scales the NORREVO amount the same way and
                ' adds a "*" to the price.
                Return norrevoDifference(price, X, dbl(txtMultiplier.Text))
            Else
                Dim price As Single = dbl(lblPrice.Text)
                ' A discount of 1.0 applies the full NORREVO amount and still marks the price with
                ' "*".
                Return norrevoDifference(price, X, 1.0)
            End If
        Else

            If RoleIsCustomerNet() Then
                If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                    Dim price As Single = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
                    Return norrevoDifference(price, X, dbl(txtMultiplier.Text))
                Else
                    ' Without a numeric multiplier, the net role falls back to the BOM net price
                    ' and the BOM discount, so no "*" is added.
                    Dim price As Single = unitBOM.BomNetPrice
                    Return norrevoDifference(price, X)
                End If

            Else
                If MyOrder(2) = 10 Then
                    ' btnMailQuote_Click sets status 10 and stores the quoted price in
                    ' MyOrder(21), which is read here.
                    Dim price As Single = MyOrder(21)
                    Return norrevoDifference(price, X)

                Else
                    If MyOrder(2) = 4 Then
                        Dim price As Single = MyOrder(22)
                        Return norrevoDifference(price, X)
                    Else
                        Dim price As Single = unitBOM.BomNetPrice
                        Return norrevoDifference(price, X)
                    End If
                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' The price is shown together with the price for the opposite NORREVO choice. Example: price 1000,
    ''' NORREVO 150, discount 0.5 with NORREVO on gives "1000.00 ( 925.00 without NORREVO )". "#.00" drops the
    ''' leading zero, so 0.5 prints ".50".
    ''' </summary>
    Private Function norrevoDifference(thisprice As Single, DFIamount As Single, Optional discount As Single = 0) As String
        ' Omitting the discount or passing 0 both select unitBOM.Discount and leave out the "*"
        ' mark.
        Dim unitDisc As Single = IIf(discount = 0, unitBOM.Discount, discount)
        Dim discMark As String = IIf(discount = 0, "", "*")

        If optNORREVO = True Then
            Dim adjPrice As Single = thisprice - (DFIamount * unitDisc)
            Dim strPrice As String = thisprice.ToString("#.00")
            Dim strAdjPrice As String = adjPrice.ToString("#.00")
            Return strPrice + " ( " + strAdjPrice + " without NORREVO )" + discMark
        Else
            ' With NORREVO off, the amount is added. For example, price 1000, NORREVO 150 and BOM
            ' discount 0.4 give "1000.00  ( 1060.00 with NORREVO )", with two spaces before the
            ' bracket.
            Dim adjPrice As Single = thisprice + (DFIamount * unitDisc)
            Dim strPrice As String = thisprice.ToString("#.00")
            Dim strAdjPrice As String = adjPrice.ToString("#.00")
            Return strPrice + "  ( " + strAdjPrice + " with NORREVO )" + discMark
        End If
    End Function

    ''' <summary>
    ''' This always returns True, so the product-manager check in createPdf never stops a quote.
    ''' </summary>
    Private Function isProjectInGoodStatus() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns the created file name, or "" when there are errors or a product-manager quote is
    ''' refused. The file is opened only when show is True.
    ''' </summary>
    Private Function createPdf(pdf As mPdfCreate.pdfs, Optional show As Boolean = True) As String

        saveThis(True)
        If hasErrors(False) Then Return ""

        ' update the image from screen cam
        PB1.Image = m3dPanel.Camera.Bmp

        Dim i As String = MyOrder(14)
        ' The date is "not ordered" while MyOrder(15) is empty. Otherwise it is MyOrder(19)
        ' formatted as M/d/yy.
        Dim d As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
        Dim m As String = cmbColor.Text + " / " + cmbGlass.Text + " (" + mPacific.UnitGlass_toString + ")"
        If optGlazedKD = "Glass Only" Then
            m = cmbGlass.Text + " (" + mPacific.UnitGlass_toString + ")"
        ElseIf optGlazedKD = "Hardware Only" Then
            m = cmbColor.Text
        End If

        Dim mp As String = MyOrder(20)
        Dim t As String = "Pacific Series Custom Ordering : "
        Dim mq As String = dbl(MyOrder(35))
        Dim s As String = MyOrder(38)
        Dim c1 As String = "(" + tCust1.Text + ") " + tCust2.Text
        Dim nt As String = customer(15)
        ' Line breaks in the help text become "||", each ". " becomes ". ||    ", and "ATTENTION :
        ' ||" is removed. A leading "||" is added only when additionalNotes is not empty, because
        ' h is appended to those notes on the quote.
        Dim h As String = IIf(Not txtHelp.Text = "", IIf(Not additionalNotes = "", "||", "") & txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
        Dim myactiveEpoxys As String = ""

        ' Once the order is placed, the stored BOM replaces the in-memory one, keeping the glass
        ' lites from memory by section index. This assumes both BOMs list their sections in the
        ' same order.
        If mDataSQL.Ordered_Status() Then
            Dim localbom As qeBOM = loadBOM(SerialNum)
            For n = 0 To unitBOM.BomItemCount - 1
                If Not unitBOM(n).GlassLite Is Nothing Then
                    localbom(n).GlassLite = unitBOM(n).GlassLite
                End If
            Next
            unitBOM = localbom
            mGlobal.SaveGlass(SerialNum, OK_toMaintain)
        End If
        Dim Filename As String = ""

        If pdf = mPdfCreate.pdfs.Load Then
            Filename = mPdfCreate.CreateLoadSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, myactiveEpoxys, nt, 1)
        ElseIf pdf = mPdfCreate.pdfs.Prod Then
            Filename = CreateProdSheet(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, myactiveEpoxys, nt, 0, False, False)
        ElseIf pdf = mPdfCreate.pdfs.Glass Then
            Filename = CreateGlassSheet_M(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, mq, myactiveEpoxys, nt)
        ElseIf pdf = mPdfCreate.pdfs.Label Then
            Filename = CreateUnitLabels(SerialNum, i, c1, tPO.Text, tBuilder.Text, d, mp, m, PB1.Image, unitBOM, t, nt, False, False)
        ElseIf pdf = mPdfCreate.pdfs.Quote Then
            ' Only the Quote sheet uses collectQuoteData and collectQuotePrice.
            If RoleIsProductManager() And Not isProjectInGoodStatus() Then Return ""

            Dim t1 As String() = collectQuoteData()
            Dim p As String = collectQuotePrice()
            Filename = CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, m, PB1.Image, unitBOM, t, tCust1.Text, t1, p, additionalNotes & h)
        End If

        ' A failure to open the file is ignored, and the file name is still returned.
        Try
            If show = True Then openLink(Filename)
        Catch ex As Exception
        End Try

        Return Filename

    End Function

    Private Sub btnMailQuote_Click(sender As Object, e As EventArgs) Handles btnMailQuote.Click

        saveThis(True)
        ' Quoting stops if the save leaves errors.
        If hasErrors(False) Then Exit Sub

        If dbAttachCount(SerialNum) = 0 Then
            If MsgBox("Do you want to continue without customer original?", MsgBoxStyle.YesNo, "No Attachments") = MsgBoxResult.No Then Exit Sub
        End If

        ' Admins, and CSRs whose MyUser(23) is "1", can switch to a project quote, which returns
        ' here without quoting this configuration.
        If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
            If MsgBox("Is this a Project Quote", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ShowProjectDetail()
                Exit Sub
            End If
        End If

        Dim msg = "Quote this configuration ?" & vbCrLf &
                "This will lockdown all configuration options selected" & vbCrLf
        If MsgBox(msg, MsgBoxStyle.YesNo, "Quote") = MsgBoxResult.No Then Exit Sub

        ' Quote
        Dim unitPrice As Single = unitBOM.BomNetPrice.ToString("#.00")
        ' unitPrice is rounded to two decimals through the "#.00" string, so 1234.567 becomes
        ' 1234.57, before it is stored.
        mDataSQL.dbConfigQuoted(SerialNum, unitPrice)

        ' Status 10 and MyOrder(21) are what collectQuotePrice reads later as the quoted price.
        MyOrder(2) = 10
        MyOrder(21) = unitPrice

        ' After quoting, the form is locked and the Submit menu is re-evaluated for the new
        ' status.
        OK_toMaintain = False
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()

        ' Only Programmer users are offered the email. The PDF is created without being opened and
        ' is then mailed to the builder.
        If mDataSQL.Programmer Then
            If MsgBox("Email Quote Documents?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim filename As String = createPdf(mPdfCreate.pdfs.Quote, False)
                mGlobal.emailQuoteOutput(tBuilder.Text, filename)
            End If

        End If

        Dim showCopy As Boolean
        Dim responseCopy = MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf & "View this copy", _
                MsgBoxStyle.YesNo, "Show Copy")
        If responseCopy = MsgBoxResult.Yes Then showCopy = True
        ' showCopy is False unless the user answers Yes, and saveQuotePdf uses it to decide
        ' whether to open the copy.
        saveQuotePdf(showCopy)

    End Sub

End Class
