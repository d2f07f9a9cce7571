' Handles the Caribbean form's order output. It writes unit details to the database, converts a
' configuration into a new Direct Glass order under a fresh serial, and builds load, production,
' glass, label and quote PDFs. It also turns a configuration into a quote, either directly or
' through the project dialog. Most routines start with saveThis(True) and hasErrors, then read and
' update shared form state: SerialNum, unitBOM, the MyOrder array and OK_toMaintain. The quote
' status written to MyOrder(2) and MyOrder(21) is what collectQuotePrice later reads back.
Imports QE_Creator.mGlobal
Imports QE_Creator.mShowerUnit
Imports SpeedGauge

Partial Public Class frmCaribbean
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Custom glass flag passed to dbConfigUpdateDetails: "T" when the BOM has custom glass,
    ''' otherwise "". It is a field, so the last value stays on the form between calls.
    ''' </summary>
    Private heavy$


#Region "Updates"

    ''' <summary>
    ''' Collects flags from the form's controls and the BOM and writes them to the details record of
    ''' the given serial. The controls are always the source, even when saveAsDirectGlass passes a
    ''' new serial.
    ''' </summary>
    Private Sub updateUnitDetails(Optional serial As Long = 0)
        ' A serial of 0 means the form's current order.
        If serial = 0 Then serial = SerialNum
        Dim myIntColor$ = "", myExtColor$ = "", DH$ = ""
        Dim NORREVO$ = "", stock$ = "", FabDoor$ = "", TG38$ = "", EDGEFIN$ = ""
        Dim panels$ = "", DoorCount$ = ""
        Dim HingeLoc$ = ""
        Dim clips$ = "0", cliptype$ = "0", cliplocation$ = "1", wt$ = ""

        myIntColor = cmbColor.Text
        myExtColor = cmbGlass.Text
        DH = txtDH.Text
        NORREVO = IIf(ckNORREVO.Checked, "1", "0")
        stock = IIf(lblIsStock.Text = "Stock Door", "1", "0")
        FabDoor = IIf(ckFabDoor.Checked, "1", "0")
        clips = IIf(mAtlantic.hasRip, "1", "0")
        DoorCount = "CB"
        ' Overrides the "1" default with the BOM quantity. cliptype is always sent as "0".
        cliplocation = mGlobal.unitBOM.Qty

        ' Adds the powder coat prefix only once, so a color that already contains "PC" is left
        ' unchanged.
        If PowderCoat(myIntColor) And InStr(myIntColor, "PC") = 0 Then

            myIntColor = "PC_" + myIntColor

        End If

        ' Glass-only orders send no interior color. Hardware-only orders send "KD" as the exterior
        ' value.
        If mPacific.optGlazedKD = "Glass Only" Then myIntColor = ""
        If mPacific.optGlazedKD = "Hardware Only" Then myExtColor = "KD"

        If Not mPacific.noDoor Then

            ' The hinge sits opposite the handle. With no door, or any other handle location,
            ' HingeLoc stays empty.
            If mPacific.optHandleLocation = m3dPanel.iLoc.iLeft Then HingeLoc = "Hinge Right"
            If mPacific.optHandleLocation = m3dPanel.iLoc.iRight Then HingeLoc = "Hinge Left"

        End If

        wt = BomWeight(mGlobal.unitBOM)


        ' Only custom glass fills in the glass fields. The else branch resets them, so a stale
        ' value from an earlier call is never written.
        If hasCustomGlass(mGlobal.unitBOM) Then

            Dim TG38qty As Single = 0, EDGEqty As Single = 0

            heavy = "T"
            ' "U" marks a complete unit. Every other glazed/KD option gives "G".
            unit = IIf(mPacific.optGlazedKD = "Complete Unit", "U", "G")
            Dim myFab = "N" '" 90 deg glass"

            For i As Integer = 0 To mGlobal.unitBOM.BomItemCount - 1

                ' Only BOM groups whose names start with "TEMP" are scanned for glass part codes.
                If _Left(mGlobal.unitBOM(i).Name, 4) = "TEMP" Then

                    For j As Integer = 0 To mGlobal.unitBOM(i).ItemCount - 1

                        Dim p$ = mGlobal.unitBOM(i)(j).Part
                        Dim q As Single = mGlobal.unitBOM(i)(j).Qty

                        ' Matching is by substring, and quantities are summed. For example, TG-38
                        ' at 12.5 and TG-12 at 4 give TG38 = 16.5. TG-14 and TG-316 add up the
                        ' same way into EDGEFIN.
                        If InStr(p, "TG-38") > 0 Or InStr(p, "TG-12") > 0 Then TG38qty += q
                        If InStr(p, "TG-14") > 0 Or InStr(p, "TG-316") > 0 Then EDGEqty += q

                        ' A part code that contains any of these fragments anywhere marks the
                        ' order as fabricated ("F"). Once set, the flag stays "F" for the rest of
                        ' the loop.
                        If InStr(p, "EFP") > 0 Or
                           InStr(p, "EM") > 0 Or
                           InStr(p, "NH") > 0 Or
                           InStr(p, "NF") > 0 Or
                           InStr(p, "HS") > 0 Or
                           InStr(p, "HC") > 0 Or
                           InStr(p, "EHP") > 0 Or
                           InStr(p, "NC") > 0 Or
                           InStr(p, "RADIUS") > 0 Then myFab = "F"

                    Next
                End If
            Next

            fab = myFab
            TG38 = TG38qty
            EDGEFIN = EDGEqty
            panels = m3dPanel.PanelCount().ToString

        Else

            heavy = ""
            unit = ""
            fab = ""
            TG38 = 0
            EDGEFIN = 0
            panels = 0

        End If

        Dim width$ = ""

        ' Arguments are positional, so their order must match dbConfigUpdateDetails. width is
        ' always sent empty.
        dbConfigUpdateDetails(serial, myIntColor, myExtColor, DH, NORREVO, stock, FabDoor, heavy, unit, _
                          fab, TG38, EDGEFIN, panels, DoorCount, _
                          HingeLoc, clips, cliptype, cliplocation, wt, width, prodDetail)

    End Sub
    ''' <summary>
    ''' Copies the current configuration into a new Direct Glass order made of a hardware list and a
    ''' list of glass lites. It then links the two records and, unless the order has status 4 or 5,
    ''' locks the source order.
    ''' </summary>
    Private Sub saveAsDirectGlass()
        ' InStr returns a position, so any occurrence of "ERRORS" in the help text stops the
        ' conversion.
        If InStr(txtHelp.Text, "ERRORS") Then Exit Sub

        ' Either button on this message box exits. The conversion never runs for a color beginning
        ' with "PC".
        If _Left(cmbColor.Text, 2) = "PC" Then
            MsgBox("Powder Coated color options are not translatable to Direct Glass", MsgBoxStyle.OkCancel, "Error")
            Exit Sub
        End If

        Dim myMessage$ = "This will convert the configuration into a Direct Order consisting of a list of hardware and " +
            "a list of glass requirments"

        If MsgBox(myMessage, MsgBoxStyle.OkCancel, "Are You Sure ?") = MsgBoxResult.Cancel Then Exit Sub


        '--------------- save as Direct Glass
        '   save this Config and attachments 
        '         create new serial number
        'convert this config to a direct order with a new serial number
        'change the configuration status to "convert"
        'display the order number created


        saveThis(True)

        ' Nothing is created unless a positive serial comes back. Display() still runs afterwards
        ' in every case.
        Dim newSerial As Long = dbGetNextSerial()


        Dim configFile$ = tmpPath & newSerial & ".xml"

        If newSerial > 0 Then
            Dim savedDescript$ = mGlobal.modifiedDescription
            ' The modified description is cleared while the new order is built and restored at the
            ' end of this block.
            mGlobal.modifiedDescription = ""

            Dim iconfig As New tDirect
            Dim hardware As New List(Of hdwItem)

            Dim iPanels As New List(Of glsLite)

            For i = 0 To mGlobal.unitBOM.BomItemCount - 1

                ' The setup and door-assembly test comes first. A group that qualifies here goes
                ' to hardware even if its name starts with "T" or "S".
                If mGlobal.isSetup(unitBOM(i).Name) Or
                    mGlobal.isDoorAssy(unitBOM(i).Name) Then


                    For j As Integer = 0 To mGlobal.unitBOM(i).ItemCount - 1
                        Dim hdw As New hdwItem

                        hdw.part = mGlobal.unitBOM(i)(j).Part
                        hdw.desc = mGlobal.unitBOM(i)(j).Desc
                        ' Quantities are rounded to three decimals; for example, 2.34567 becomes
                        ' 2.346.
                        hdw.quantity = Math.Round(mGlobal.unitBOM(i)(j).Qty, 3)
                        hdw.UOM = mGlobal.unitBOM(i)(j).Uom

                        'remove the color string in the description.Part 1
                        mGlobal.SeparateDescriptionForDirectOrder(mGlobal.unitBOM(i)(j), hdw, cmbColor.Text)

                        hardware.Add(hdw)

                    Next

                ElseIf _Left(mGlobal.unitBOM(i).Name, 1) = "T" Or _Left(unitBOM(i).Name, 1) = "S" Then

                    Dim gls As New glsLite

                    gls = mGlobal.unitBOM(i).GlassLite

                    iPanels.Add(gls)

                End If

            Next

            iconfig.hardware = hardware.ToArray()
            iconfig.panels = iPanels.ToArray()

            DirectConfigSave(configFile, iconfig)

            ' The new record stores the current SerialNum as its source. Customer fields are
            ' copied from the form, not from the database.
            dbConfigInsert(newSerial, configFile, "Direct Glass", SerialNum)

            dbConfigUpdateCustomer(newSerial, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)

            updateUnitDetails(newSerial)

            '----------- create the Direct Glass BOM
            CalculateDirectGlassBOM(iconfig)

            '************ updated from EndPoint order
            SaveBOM(newSerial, "Direct")

            '------------ check for attachments
            Dim sFinal = ""
            ' Attachments are copied only when the source has at least one, and the message text
            ' reflects that.
            If dbl(dbAttachCount(SerialNum)) > 0 Then
                dbCopyAttachments(SerialNum, newSerial)
                sFinal = " with Attachments included"
            End If

            '------ if Delete converted or Deleted just converted this order
            If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
                ' Source orders with status 4 or 5 keep their status. All others are marked
                ' converted, pointing to the new serial, and become read-only on the form.
                dbConfigUpdateStatusConverted(SerialNum, newSerial)

                OK_toMaintain = False

                setForm_OK_toMaintain()

            End If

            MsgBox("This order has been converted to a Direct Glass order" & sFinal & vbCrLf &
                   "New Serial number is : " & newSerial, MsgBoxStyle.Information, newSerial & " Created")

            ' Records the new serial on the source order's in-memory row.
            MyOrder(74) = newSerial

            mGlobal.modifiedDescription = savedDescript
        End If

        Display()


    End Sub
#End Region

#Region "Pdf"
    ''' <summary>
    ''' Each PDF button passes its sheet kind to createPdf, which saves first, stops on errors and
    ''' opens the file.
    ''' </summary>
    Private Sub btnLoad_Click_1(sender As Object, e As EventArgs) Handles btnLoad.Click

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
#End Region

#Region "Quote"

    ''' <summary>
    ''' Grows the array by one element per call. Starting from an empty array (UBound -1), the first
    ''' value lands at index 0.
    ''' </summary>
    Private Sub addQuoteData(ByRef myData As String(), val As String)
        Dim count As Integer = UBound(myData)
        ReDim Preserve myData(count + 1)
        myData(count + 1) = val

    End Sub

    ''' <summary>
    ''' Builds the quote's text lines. These are the descriptions of every BOM item whose part code
    ''' has "HA" as its first dash-separated segment (so "HA-100" counts and "HAX-1" does not), then
    ''' the options and a fixed footer.
    ''' </summary>
    Private Function collectQuoteData() As String()
        Dim myArray(-1) As String

        For i As Integer = 0 To unitBOM.BomItemCount - 1
            For j As Integer = 0 To unitBOM(i).ItemCount - 1

                Dim x() As String = Split(unitBOM(i)(j).Part, "-")

                If x(0) = "HA" Then addQuoteData(myArray, unitBOM(i)(j).Desc)
            Next
        Next

        If mPacific.optPanelInstallB <> "Nothing" Or mPacific.optPanelInstallW <> "Nothing" Then
            ' Matching base and wall mounting gives one combined line. Otherwise each side that is
            ' not "Nothing" gets its own line. When both are "Nothing", no mounting line is added.
            If mPacific.optPanelInstallB = mPacific.optPanelInstallW Then
                addQuoteData(myArray, "Panel Mounting: " & mPacific.optPanelInstallB)
            Else
                If mPacific.optPanelInstallB <> "Nothing" Then addQuoteData(myArray, "Panel Mounting - Base: " & mPacific.optPanelInstallB)
                If mPacific.optPanelInstallW <> "Nothing" Then addQuoteData(myArray, "Panel Mounting - Wall: " & mPacific.optPanelInstallW)
            End If
        End If

        addQuoteData(myArray, "Door Striker: " & mPacific.sealOpt_toString(mPacific.optDoorStriker))
        addQuoteData(myArray, "Door Sweep: 1/4 Door Sweep")
        If mAtlantic.AtlCurbOpt = mAtlantic.AtlCurbOpts.Dam Then addQuoteData(myArray, "Door Dam: Half Moon Threshold")
        If mAtlantic.curbLeveler Then addQuoteData(myArray, String.Format("Curb Leveler ripped to {0}", mAtlantic.curbLevelVal))
        If mPacific.optNORREVO Then addQuoteData(myArray, "NORREVO Glass Protection")
        addQuoteData(myArray, "")
        addQuoteData(myArray, "The Caribbean 28"" standard door width is equivalent to")
        addQuoteData(myArray, "  the industry standard 30"" framed doors &/or semi frameless doors.")


        Return myArray

    End Function
    ''' <summary>
    ''' Chooses the base price by role and then by order status. Customer-list and customer-net
    ''' roles use the label price times the multiplier when both are numeric. Status 10 (quoted)
    ''' uses MyOrder(21), status 4 uses MyOrder(22), and otherwise the BOM net price is used.
    ''' </summary>
    Private Function collectQuotePrice() As String

        ' Example: 3 panels at 40.00 each gives a NORREVO amount of 120.00, before any discount.
        Dim norrevoPrice As Single = m3dPanel.PanelCount() * getItemPrice("T-NORREVO-CUBE")
        Dim netPrice As Single

        If RoleIsCustomerList() Then
            ' display hardware only price discounted by the configured discount percent
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                ' Example: price 1000 and multiplier 0.6 give 600. With NORREVO at 120 scaled by
                ' 0.6, the text is "600.00  ( 672.00 with NORREVO )*".
                netPrice = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
                Return norrevoDifference(netPrice, norrevoPrice, dbl(txtMultiplier.Text))
            Else
                If IsNumeric(lblPrice.Text) Then
                    netPrice = CSng(lblPrice.Text)
                Else
                    netPrice = unitBOM.BomNetPrice
                End If
                ' A discount of 1 still counts as a passed discount, so this text also ends with
                ' the asterisk.
                Return norrevoDifference(netPrice, norrevoPrice, 1)
            End If
        ElseIf RoleIsCustomerNet() Then
            ' display the hardware only at net price (without discount
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                netPrice = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
                Return norrevoDifference(netPrice, norrevoPrice, dbl(txtMultiplier.Text))
            Else
                netPrice = unitBOM.BomNetPrice
                ' No discount is passed here, so norrevoDifference falls back to the BOM discount
                ' and adds no asterisk.
                Return norrevoDifference(netPrice, norrevoPrice)
            End If

        ElseIf MyOrder(2) = 10 Then  'this is a quote , then display the saved price
            netPrice = MyOrder(21)
            Return norrevoDifference(netPrice, norrevoPrice)
        ElseIf MyOrder(2) = 4 Then  'display the saved price
            netPrice = MyOrder(22)
            Return norrevoDifference(netPrice, norrevoPrice)
        Else
            netPrice = unitBOM.BomNetPrice
            Return norrevoDifference(netPrice, norrevoPrice)
        End If



    End Function

    Private Function norrevoDifference(thisprice As Single, _
                                   DFIamount As Single,
                                   Optional discount As Single = 0) As String

        'display the price without NORREVO and with NORREVO

        Dim withNORREVO As Single

        ' A discount of 0 means "not given": the BOM's own discount is used and no asterisk is
        ' appended. Any passed discount is marked with "*".
        Dim myDiscount As Single = IIf(discount = 0, unitBOM.Discount, discount)
        Dim showAsteric$ = IIf(discount = 0, "", "*")

        ' When NORREVO is already chosen, the price includes it, so the alternative subtracts it.
        ' Otherwise the alternative adds it. Example: 1000, NORREVO 120, discount 0.5 gives "1000.00 (
        ' 940.00 without NORREVO )". The "#.00" format shows 0.5 as ".50".
        If mPacific.optNORREVO Then
            'remove the norrevo price from the unit price
            withNORREVO = thisprice - (DFIamount * myDiscount)

            Return (thisprice.ToString("#.00") + " ( " + withNORREVO.ToString("#.00") + " without NORREVO )" + showAsteric)
        Else
            'add the norrevo price to the unit price
            withNORREVO = thisprice + (DFIamount * myDiscount)

            Return (thisprice.ToString("#.00") + "  ( " + withNORREVO.ToString("#.00") + " with NORREVO )" + showAsteric)

        End If

    End Function
#End Region

#Region "PDF creation"
    ''' <summary>
    ''' Returns True unconditionally, so neither the quote branch of createPdf nor the enabling of
    ''' btnQuote is ever blocked by it.
    ''' </summary>
    Private Function isProjectInGoodStatus() As Boolean

        Return True

    End Function
    ''' <summary>
    ''' Saves, refuses on errors by returning "", gathers the header values shared by every sheet,
    ''' and calls the generator for the chosen kind. It returns the file path, or "" when no branch
    ''' matches.
    ''' </summary>
    Private Function createPdf(ByVal pdf As pdfs, Optional show As Boolean = True) As String
        saveThis(True)

        If hasErrors(False) Then Return ""


        ' The 3D view's bitmap is copied into PB1 so every sheet gets the current picture.
        PB1.Image = m3dPanel.Camera.Bmp
        Dim customerPoNum$ = MyOrder(14)
        ' An empty MyOrder(15) means the order was never placed. Otherwise MyOrder(19) is shown as
        ' a short date.
        Dim quoteStatus$ = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
        Dim myFinish$ = cmbColor.Text & " / " & cmbGlass.Text

        If mPacific.optGlazedKD = "Glass Only" Then
            myFinish = cmbGlass.Text
        ElseIf mPacific.optGlazedKD = "Hardware Only" Then
            myFinish = cmbColor.Text
        End If

        Dim Builder$ = MyOrder(20)
        Dim WindowType$ = "Caribbean Series Custom Ordering : "


        Dim NetPrice$ = dbl(MyOrder(35))

        Dim CustomerPart$ = MyOrder(38)
        Dim CustomerName$ = "(" & tCust1.Text & ") " & tCust2.Text
        Dim customerCSR$ = customer(15)

        ' Converts help text into "||"-separated lines. Example: "ATTENTION : " + CRLF + "Check
        ' size. Call" becomes "Check size. ||    Call". A leading "||" is added only when
        ' additionalNotes is not empty.
        Dim helpNotes$ = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") & txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")

        Dim Hinge$ = ""
        If Not mPacific.noDoor Then
            If mPacific.optHandleLocation = m3dPanel.iLoc.iLeft Then Hinge = "Hinge Right"
            If mPacific.optHandleLocation = m3dPanel.iLoc.iRight Then Hinge = "Hinge Left"
        End If
        Dim pdfFile$

        ' For ordered jobs, the saved BOM replaces the in-memory one, keeping any glass lite set
        ' on the form. Groups are matched by index, so this relies on the saved BOM having the
        ' same group order and at least as many groups.
        If Ordered_Status() Then
            ' seve glass spec and job positions
            Dim tmpBOM As qeBOM = loadBOM(SerialNum)
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                If unitBOM(i).GlassLite IsNot Nothing Then tmpBOM(i).GlassLite = unitBOM(i).GlassLite
            Next
            unitBOM = tmpBOM
            SaveGlass(SerialNum, OK_toMaintain)
        End If

        'generate pdf
        pdfFile = ""

        If pdf = pdfs.Load Then
            pdfFile = mPdfCreate.CreateLoadSheet(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, Hinge, customerCSR, 1)
        ElseIf pdf = pdfs.Prod Then
            pdfFile = CreateProdSheet(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, Hinge, customerCSR, 0, False, False)
        ElseIf pdf = pdfs.Glass Then
            pdfFile = CreateGlassSheet_M(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, NetPrice, Hinge, customerCSR)
        ElseIf pdf = pdfs.Label Then
            pdfFile = CreateUnitLabels(SerialNum, customerPoNum, CustomerName, tPO.Text, tBuilder.Text, quoteStatus, Builder, myFinish, PB1.Image, unitBOM, WindowType, customerCSR, False, False)
        ElseIf pdf = pdfs.Quote Then

            If Not isProjectInGoodStatus() Then Return ""

            Dim quoteData() As String = collectQuoteData()

            Dim pricedetail As String = collectQuotePrice()

            pdfFile = CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, myFinish, PB1.Image, unitBOM, WindowType, tCust1.Text, quoteData, pricedetail, additionalNotes & helpNotes)
        End If

        ' Failures while opening the file are ignored, and the path is still returned.
        Try
            If show Then openLink(pdfFile)
        Catch ex As Exception

        End Try


        Return pdfFile

    End Function
    ''' <summary>
    ''' Turns the configuration into a quote: it confirms, records the rounded net price, locks the
    ''' form and attaches a copy of the quote PDF. Admins, and CSRs with MyUser(23) = "1", may
    ''' instead go through the project dialog, which does its own quoting.
    ''' </summary>
    Private Sub btnMailQuote_Click(sender As Object, e As EventArgs) Handles btnMailQuote.Click
        saveThis(True)

        If hasErrors(False) Then Exit Sub

        Dim AttachCount As Double = dbAttachCount(SerialNum)
        If AttachCount = 0 Then
            If MsgBox("Do you want to continue without customer original?", MsgBoxStyle.YesNo, "No Attachments") = MsgBoxResult.No Then Exit Sub
        End If


        '     if this quote is the PO from the projects list then don't change the status to Quote
        ' if this quote isn't the project then go ahead and change the configuration status to Quote
        If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
            If MsgBox("Is this a Project Quote", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ShowProjectDetail()
                Exit Sub
            End If
        End If

        If MsgBox("Quote this configuration ?" + vbCrLf + "This will lockdown all configuration options selected" +
                  vbCrLf, MsgBoxStyle.YesNo, "Quote") = MsgBoxResult.No Then Exit Sub

        ' Formatting to "#.00" and converting back rounds to cents; for example, 1234.567 becomes
        ' 1234.57.
        Dim NetPrice As Single = unitBOM.BomNetPrice.ToString("#.00")

        dbConfigQuoted(SerialNum, NetPrice)

        ' Status 10 with the price in MyOrder(21) is what collectQuotePrice reads for later quote
        ' PDFs.
        MyOrder(2) = 10
        MyOrder(21) = NetPrice


        OK_toMaintain = False

        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()

        If Programmer() Then
            If MsgBox("Email Quote Documents?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Builds the quote without opening it, only to attach it to the email.
                emailQuoteOutput(tBuilder.Text, createPdf(pdfs.Quote, False))
            End If
        End If


        If MsgBox("A copy of the Quote PDF can be found in attachments" + vbCrLf +
                  "View this copy", MsgBoxStyle.YesNo, "Show Copy") = MsgBoxResult.Yes Then
            saveQuotePdf(True)
        Else
            saveQuotePdf(False)
        End If


    End Sub

    ''' <summary>
    ''' Creates the quote PDF, copies it under the fixed quote name in the temp folder, attaches it
    ''' to this serial and refreshes the attachment count in the menu.
    ''' </summary>
    Private Sub saveQuotePdf(show As Boolean)
        Dim filename As String = createPdf(pdfs.Quote, show)
        Dim myName$ = tmpPath & QEC_Quote

        ' Deletes any earlier copy first, because CopyFile without overwrite fails when the target
        ' exists.
        _kill(myName$)
        My.Computer.FileSystem.CopyFile(filename, myName$)
        dbAttachInsert(SerialNum, myName$)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"

    End Sub

#End Region

#Region "Project"
    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click

        ShowProjectDetail()


    End Sub

    Private Sub lblFace_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Shows the project dialog modally and reads its price and saved flag before disposing it.
    ''' When the project was saved, the order is quoted at that price and locked, and submission is
    ''' disabled.
    ''' </summary>
    Private Sub ShowProjectDetail()
        frmProjectDetail.ShowDialog()
        Dim myPrice As Single = frmProjectDetail.price
        Dim showMe As Boolean = frmProjectDetail.saved

        frmProjectDetail.Dispose()

        If showMe Then
            ' Reloads project data for this serial before the status changes to quoted.
            Project = dbProject(SerialNum)
            dbConfigQuoted(SerialNum, myPrice)

            MyOrder(2) = 10
            MyOrder(21) = myPrice

            OK_toMaintain = False

            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()

            btnQuote.Enabled = isProjectInGoodStatus()
            btnProject.Visible = True

        End If

    End Sub

#End Region

#Region "Help"


    ''' <summary>
    ''' Moves focus straight to the next tab stop (no wrap), so the help box can never hold the
    ''' cursor.
    ''' </summary>
    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus

        SelectNextControl(ActiveControl, True, True, True, False)


    End Sub


#End Region

#Region "Transactions"
    ''' <summary>
    ''' Passes the current serial to the assembly status dialog, shows it modally, then disposes it
    ''' so the next use starts fresh.
    ''' </summary>
    Private Sub btnTransaction_Click(sender As System.Object, e As System.EventArgs) Handles btnTransaction.Click

        frmAssemblyStatus.Serial = SerialNum
        frmAssemblyStatus.ShowDialog()
        ' Us the configuration information

        frmAssemblyStatus.Dispose()
    End Sub

#End Region

End Class
