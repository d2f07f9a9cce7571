Partial Public Class frmNiagara
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and opens the quote PDF without setting the quoted status or adding an attachment,
    ''' unlike btnMailQuote.
    ''' </summary>
    Private Sub btnQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuote.Click
        createPdf(pdfs.Quote, True)
    End Sub
    ''' <summary>
    ''' The array is taken ByRef because ReDim Preserve allocates a new array; passed ByVal, the
    ''' caller would keep the old, shorter one.
    ''' </summary>
    Private Sub addQuoteData(ByRef myData() As String, val As String)
        ' An empty array from Dim x(-1) has UBound -1, so the first value lands at index 0 and
        ' each call grows the array by one.
        Dim max As Integer = UBound(myData)
        ReDim Preserve myData(max + 1)
        myData(max + 1) = val
    End Sub
    ''' <summary>
    ''' Builds the quote's text lines in a fixed order. First come the BOM descriptions of parts
    ''' typed HI or HA, scanned group by group, then the panel mounting lines, then the NORREVO
    ''' line. The result is what CreateQuoteSheet receives as quoteData.
    ''' </summary>
    Private Function collectQuoteData() As String()
        ' Starts with UBound -1 so addQuoteData appends from index 0. If nothing matches, an empty
        ' array is returned rather than Nothing.
        Dim myData(-1) As String
        Dim partType As String
        Dim partPrevious = ""
        Dim prevQty As Integer = -1
        Dim line_Data As String = ""
        Dim partDim() As String = {"", ""}

        With unitBOM
            For Q1 As Integer = 0 To .BomItemCount - 1
                For Q2 As Integer = 0 To .BOM(Q1).ItemCount - 1
                    ' The part type is the text before the first "-". A part number without "-" is
                    ' used whole.
                    partDim = Split(.BOM(Q1).Item(Q2).Part, "-")
                    partType = partDim(0)

                    ' HI parts add two lines: the description and an indented line built from
                    ' line_Data. HA parts add only the description. Example: part "HI-200" splits
                    ' to {"HI","200"} and takes this branch.
                    If partType = "HI" Then
                        addQuoteData(myData, .BOM(Q1).Item(Q2).Desc)
                        addQuoteData(myData, "    " & line_Data)
                    End If
                    If partType = "HA" Then
                        addQuoteData(myData, .BOM(Q1).Item(Q2).Desc)
                    End If
                Next Q2
            Next Q1
        End With

        'add Panels to list
        If LeftPanel(0) IsNot Nothing Or RightPanel(0) IsNot Nothing Then
            ' Mounting lines appear only when slot 0 of either side holds a panel and at least one
            ' mounting option is not "Nothing". Example: base "Clips" with wall "Nothing" gives
            ' the single line "Panel Mounting - Base: Clips".
            If optPanelInstallB <> "Nothing" Or optPanelInstallW <> "Nothing" Then
                ' A single line is shown when base and wall mounting match. Otherwise each side
                ' that is not "Nothing" gets its own line.
                If optPanelInstallB = optPanelInstallW Then
                    addQuoteData(myData, "Panel Mounting: " & optPanelInstallB)
                Else
                    If optPanelInstallB <> "Nothing" Then addQuoteData(myData, "Panel Mounting - Base: " & optPanelInstallB)
                    If optPanelInstallW <> "Nothing" Then addQuoteData(myData, "Panel Mounting - Wall: " & optPanelInstallW)
                End If
            End If
        End If

        'add NORREVO to list
        If optNORREVO Then addQuoteData(myData, "NORREVO Glass Protection")

        'return Quote Data
        Return myData
    End Function
    ''' <summary>
    ''' Returns the price text for the quote. DFIamount is the NORREVO cost across all panels; for
    ''' example, 4 panels at 50 each give 200. norrevoDifference then scales it by a discount and
    ''' formats both totals.
    ''' </summary>
    Private Function collectQuotePrice() As String
        'collect variables
        Dim DFIamount As Single = (PanelCount() * getItemPrice("T-NORREVO-CUBE"))
        Dim price As Single

        ' For the customer-list role, a numeric label price and multiplier give the multiplied
        ' price. The multiplier is also passed as the discount, which adds the "*" mark. Example:
        ' 1000 × 0.6 = 600, with 0.6 × DFIamount as the NORREVO part.
        If RoleIsCustomerList() Then
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                price = (dbl(lblPrice.Text) * dbl(txtMultiplier.Text))
                Return norrevoDifference(price, DFIamount, dbl(txtMultiplier.Text))
            Else
                ' Without a numeric multiplier, the label price (or the BOM net price) is used
                ' unchanged. Discount 1 applies the full DFIamount and still marks the result with
                ' "*".
                If IsNumeric(lblPrice.Text) Then price = CSng(lblPrice.Text) Else price = CSng(unitBOM.BomNetPrice)
                Return norrevoDifference(price, DFIamount, 1)
            End If
        Else
            ' The customer-net role follows the same multiplier path. Its fallback passes no
            ' discount, so the BOM discount applies and no "*" is added.
            If RoleIsCustomerNet() Then
                If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                    price = (dbl(lblPrice.Text) * dbl(txtMultiplier.Text))
                    Return norrevoDifference(price, DFIamount, dbl(txtMultiplier.Text))
                Else
                    price = CSng(unitBOM.BomNetPrice)
                    Return norrevoDifference(price, DFIamount)
                End If
            Else
                ' Status 10 uses the price stored when the configuration was quoted. Status 4 uses
                ' MyOrder(22). Any other status uses the live BOM net price.
                If MyOrder(2) = 10 Then
                    price = CSng(MyOrder(21))
                    Return norrevoDifference(price, DFIamount)
                ElseIf MyOrder(2) = 4 Then
                    price = CSng(MyOrder(22))
                    Return norrevoDifference(price, DFIamount)
                Else
                    price = CSng(unitBOM.BomNetPrice)
                    Return norrevoDifference(price, DFIamount)
                End If
            End If
        End If
        'default to current known costs
    End Function
    ''' <summary>
    ''' Formats the price next to the alternate total with or without NORREVO. The Optional discount
    ''' defaults to 0, which this function treats as not passed.
    ''' </summary>
    Private Function norrevoDifference(thisprice As Single, DFIamount As Single, Optional discount As Single = 0) As String
        'adjust price due to norrevo
        Dim dblAmount As Single
        ' A discount of 0 means none was passed, so the BOM discount is used and no asterisk is
        ' added. Any passed value, even 1, marks the price with "*".
        Dim disVal As Single = CSng(IIf(discount = 0, unitBOM.Discount, discount))
        Dim disOutput As String = IIf(discount = 0, "", "*")

        If optNORREVO Then
            ' Example: price 1000, DFIamount 200, disVal 0.5 gives "1000.00 ( 900.00 without NORREVO
            ' )". "#.00" drops the leading zero, so 0.5 prints as ".50".
            dblAmount = (thisprice - (DFIamount * disVal))
            norrevoDifference = thisprice.ToString("#.00") & " ( " & dblAmount.ToString("#.00") & " without NORREVO )" & disOutput
        Else
            ' Example without NORREVO: price 1000, DFIamount 200 and disVal 0.5 give "1000.00  (
            ' 1100.00 with NORREVO )". This branch puts two spaces before the parenthesis, unlike
            ' the NORREVO branch.
            dblAmount = (thisprice + (DFIamount * disVal))
            norrevoDifference = thisprice.ToString("#.00") & "  ( " & dblAmount.ToString("#.00") & " with NORREVO )" & disOutput
        End If
    End Function
    ''' <summary>
    ''' Returns True in every case, so the check in createPdf's quote branch never stops a quote.
    ''' </summary>
    Private Function isProjectInGoodStatus() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Every PDF path first saves silently and returns "" when the help box holds "ERROR". It then
    ''' copies the camera bitmap into PB1, builds the shared header values and calls at most one
    ''' sheet builder, chosen by pdf. The filename is "" when no branch matches.
    ''' </summary>
    Private Function createPdf(pdf As pdfs, Optional show As Boolean = True) As String
        'Save this BOM
        saveThis(True)

        'check for errors to work
        If hasErrors(False) Then Return ""

        'create output pdf
        '-----------------------------------------------
        PB1.Image = Camera.Bmp
        ' MyOrder(14) is passed here as the unit number and elsewhere to frmCancelAfterOrder as
        ' TID.
        Dim UnitNumber As String = MyOrder(14)
        ' "not ordered" shows while MyOrder(15) is empty; otherwise MyOrder(19) is formatted as
        ' M/d/yy. IIf evaluates both branches, so CDate_ runs on MyOrder(19) either way.
        Dim UnitDesiredDate As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))

        'determine glass options
        '-------------------------------------------------
        Dim UnitGlassColor As String = cmbColor.Text & " / " & cmbGlass.Text & " (" & UnitGlass_toString() & ")"
        ' "Glass Only" leaves out the hardware color, and "Hardware Only" leaves out the glass.
        If optGlazedKD = "Glass Only" Then
            UnitGlassColor = cmbGlass.Text & " (" & UnitGlass_toString() & ")"
        Else
            If optGlazedKD = "Hardware Only" Then UnitGlassColor = cmbColor.Text
        End If
        Dim DoorSwing As String = MyOrder(20)
        'gather Customer info
        Dim unitSeries As String = "Niagara Series Custom Ordering : "
        Dim unitHandrail As String = dbl(MyOrder(35))
        Dim unitWood As String = MyOrder(38)
        ' The salesman text is the tCust1 value in parentheses followed by the customer name in
        ' tCust2.
        Dim unitSalesman As String = "(" & tCust1.Text & ") " & tCust2.Text
        Dim unitSalesmanEmail As String = customer(15)
        ' Example with additionalNotes set and help text "ATTENTION : " + CRLF + "Check size. Call
        ' office". CRLF becomes "||", ". " becomes ". ||    ", and "ATTENTION : ||" is removed,
        ' giving "||Check size. ||    Call office". The leading "||" separates it from
        ' additionalNotes in the quote call.
        Dim unitNote As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") + txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
        ' unitNoteEM stays "" in this method, so the load, production and glass sheets receive an
        ' empty note.
        Dim unitNoteEM As String = ""
        If Ordered_Status() Then
            ' The BOM is reloaded from the serial, but glass lites set in the form are copied over
            ' by index. The loaded BOM must have at least as many items in the same order.
            Dim tmp As qeBOM = loadBOM(SerialNum)
            For Q1 As Integer = 0 To unitBOM.BomItemCount - 1
                If unitBOM.BOM(Q1).GlassLite IsNot Nothing Then
                    tmp.BOM(Q1).GlassLite = unitBOM.BOM(Q1).GlassLite
                End If
            Next
            unitBOM = tmp
            SaveGlass(SerialNum, OK_toMaintain)
        End If
        ' Stays "" if pdf matches none of the branches below.
        Dim DocFilename As String = ""

        If pdf = pdfs.Load Then
            DocFilename = mPdfCreate.CreateLoadSheet(SerialNum, UnitNumber, unitSalesman, tPO.Text, tBuilder.Text, UnitDesiredDate, DoorSwing, UnitGlassColor, PB1.Image, unitBOM, unitSeries, unitNoteEM, unitSalesmanEmail, 1)
        End If
        If pdf = pdfs.Prod Then
            DocFilename = CreateProdSheet(SerialNum, UnitNumber, unitSalesman, tPO.Text, tBuilder.Text, UnitDesiredDate, DoorSwing, UnitGlassColor, PB1.Image, unitBOM, unitSeries, unitNoteEM, unitSalesmanEmail, CStr(0), False, False)
        End If
        If pdf = pdfs.Glass Then
            DocFilename = CreateGlassSheet_M(SerialNum, UnitNumber, unitSalesman, tPO.Text, tBuilder.Text, UnitDesiredDate, DoorSwing, UnitGlassColor, PB1.Image, unitBOM, unitSeries, unitHandrail, unitNoteEM, unitSalesmanEmail)
        End If
        If pdf = pdfs.Label Then
            DocFilename = CreateUnitLabels(SerialNum, UnitNumber, unitSalesman, tPO.Text, tBuilder.Text, UnitDesiredDate, DoorSwing, UnitGlassColor, PB1.Image, unitBOM, unitSeries, unitSalesmanEmail, False, False)
        End If
        ' Quote data is collected before the price. The note joins additionalNotes with the
        ' converted help text.
        If pdf = pdfs.Quote Then
            'check project
            If Not isProjectInGoodStatus() Then Return ""

            Dim quoteData() As String = collectQuoteData()
            Dim quotePrice As String = collectQuotePrice()

            DocFilename = CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, UnitGlassColor, PB1.Image, unitBOM, unitSeries, tCust1.Text, quoteData, quotePrice, additionalNotes & unitNote)
        End If

        'show file can fail
        Try
            ' A failure to open the viewer is ignored, so the filename is still returned for
            ' attaching or mailing.
            If show Then openLink(DocFilename)
        Catch ex As Exception
        End Try

        ' Returned even when the viewer failed to open. btnMailQuote passes it to
        ' emailQuoteOutput, and saveQuotePdf copies it into attachments.
        Return DocFilename
    End Function
    ''' <summary>
    ''' Quoting locks the configuration. The steps run as save, error check, attachment warning,
    ''' optional project route and confirmation; then the quoted price and status 10 are stored
    ''' before any PDF is built.
    ''' </summary>
    Private Sub btnMailQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailQuote.Click
        saveThis(True)

        'check for errors to work
        If hasErrors(False) Then Return

        'make sure someone wants to quote without attachments
        If dbAttachCount(SerialNum) = 0 Then
            ' Answering No stops here; Yes continues without an attachment.
            If MsgBox("Do you want to continue without customer original?", vbYesNo, "No Attachments") = vbNo Then Exit Sub
        End If

        'check admin override
        If RoleIsAdmin() Or RoleIsCSR() And MyUser(23) = "1" Then
            ' Reached by any admin, or by a CSR whose MyUser(23) is "1", because And binds tighter
            ' than Or. A project quote leaves through ShowProjectDetail and skips the single-unit
            ' steps below.
            If MsgBox("Is this a Project Quote", vbYesNo) = vbYes Then
                ShowProjectDetail()
                Exit Sub
            End If
        End If

        'show user message confirming it is a Single Units Quote
        If MsgBox("Quote this configuration ?" & vbCrLf &
                  "This will lockdown all configuration options selected" & vbCrLf, vbYesNo, "Quote") = vbNo Then Exit Sub

        'Increment StatusID
        Dim bd = unitBOM.BomNetPrice
        ' Rounding through the two-decimal string makes the stored quoted price match what the
        ' quote sheet prints.
        Dim bdStrip = bd.ToString("#.00")
        ' Example: a net price of 1234.567 formats as "1234.57" and is stored as 1234.57.
        Dim bdCvs = CSng(bdStrip)
        dbConfigQuoted(SerialNum, bdCvs)
        ' Status 10 and MyOrder(21) must be set before any quote PDF is built, because
        ' collectQuotePrice reads the price from MyOrder(21) once the status is 10.
        MyOrder(2) = CStr(10)
        MyOrder(21) = CStr(bdCvs)
        ' With OK_toMaintain cleared, later saveThis calls skip the full save and only refresh
        ' glass and picture.
        OK_toMaintain = False
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Dim saveQuote As Boolean
        'Auto email design group
        If Programmer() Then
            If MsgBox("Email Quote Documents?", vbYesNo) = vbYes Then
                ' With show False, createPdf only builds the quote for mailing. saveQuotePdf below
                ' builds it again for the attachment.
                emailQuoteOutput(tBuilder.Text, createPdf(pdfs.Quote, False))
            End If
        End If
        'Prompt to view pdf
        If MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf &
                  "View this copy", vbYesNo, "Show Copy") = vbYes Then
            saveQuote = True
        End If

        ' saveQuote is True only when the user asked to view the copy.
        saveQuotePdf(saveQuote)
    End Sub
    ''' <summary>
    ''' Builds the quote, copies it to the temp folder under the QEC_Quote name, and records that
    ''' copy as an attachment of SerialNum.
    ''' </summary>
    Private Sub saveQuotePdf(show As Boolean)
        Dim file = createPdf(pdfs.Quote, show)
        Dim tmpPath = mGlobal.tmpPath
        Dim tmpFile = QEC_Quote
        ' The old temp copy is removed first because CopyFile without overwrite throws if the
        ' target exists.
        _kill(tmpPath & tmpFile)
        My.Computer.FileSystem.CopyFile(file, tmpPath & tmpFile)
        dbAttachInsert(SerialNum, tmpPath & tmpFile)
        ' The menu count is re-read after the insert so it includes the new quote.
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub
    ''' <summary>
    ''' Filled only when a project quote is saved. projectName reads element 2 and falls back to ""
    ''' while the array is unset.
    ''' </summary>
    Dim Project() As String
    Private Sub btnProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProject.Click
        ShowProjectDetail()
    End Sub
    ''' <summary>
    ''' A project quote locks the configuration like btnMailQuote, but it uses the price entered in
    ''' frmProjectDetail, disables submit and shows the project button.
    ''' </summary>
    Private Sub ShowProjectDetail()
        'This is a Project Quote
        'open form frmProjectDetail
        frmProjectDetail.ShowDialog()
        ' The price and saved flag are read before Dispose, which ends the form instance.
        Dim bd As Single = frmProjectDetail.price
        Dim saved As Boolean = frmProjectDetail.saved
        frmProjectDetail.Dispose()
        ' A cancelled project dialog leaves the configuration unquoted and still editable.
        If saved Then
            Project = dbProject(SerialNum)
            dbConfigQuoted(SerialNum, bd)
            MyOrder(2) = CStr(10)
            MyOrder(21) = CStr(bd)
            OK_toMaintain = False
            ' Submit stays off here whatever the status, whereas the single-unit path asks
            ' StatusOK_toSubmit.
            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            btnQuote.Enabled = True
            btnProject.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' hasErrors, saveThis and saveAsDirectGlass search this box for "ERROR" or "ERRORS", so its
    ''' text acts as the form's error flag.
    ''' </summary>
    Private Sub txtHelp_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtHelp.GotFocus
        ' Focus is passed to the next control, so the help box is never left as the active
        ' control.
        SelectNextControl(ActiveControl, True, True, True, False)
    End Sub

    Private Sub btnTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransaction.Click
        ' Serial must be set before ShowDialog so the status view opens on this configuration.
        frmAssemblyStatus.Serial = SerialNum
        frmAssemblyStatus.ShowDialog()
        frmAssemblyStatus.Dispose()
    End Sub
    Dim PanelDelete As System.Windows.Forms.Label
    ''' <summary>
    ''' Written by updateUnitDetails and read by the submit handler.
    ''' </summary>
    Dim heavy, unit, fab As String

    Private Sub btnAddLeftPanel_Click(sender As System.Object, e As System.EventArgs) Handles btnAddLeftPanel.Click
        AddPanel(LeftPanel, m3dPanel.iLoc.iLeft)
    End Sub
    Private Sub btnAddRightPanel_Click(sender As System.Object, e As System.EventArgs) Handles btnAddRightPanel.Click
        AddPanel(RightPanel, m3dPanel.iLoc.iRight)
    End Sub
    ''' <summary>
    ''' Fills the first empty slot of one side; the panel is kept only when the dialog saved it.
    ''' </summary>
    Private Sub AddPanel(panels() As m3dPanel.PanelDims, loc As m3dPanel.iLoc)
        For i As Integer = 0 To UBound(panels)
            ' The full check runs only at the last index, which the loop reaches only when every
            ' earlier slot is filled. Example: four filled slots report "4 panels to one side of
            ' the door allowed".
            If i = UBound(panels) And panels(i) IsNot Nothing Then
                MsgBox(panels.Length & " panels to one side of the door allowed", vbCritical, "Max Panels")
                Exit For
            ElseIf panels(i) Is Nothing Then
                ' The dialog receives the slot, side, glass thickness, door and unit sizes, level
                ' and glass, so the new panel is built against the current form values.
                frmNiagaraAddPanel.thisIndex = i
                frmNiagaraAddPanel.thisLocation = loc
                frmNiagaraAddPanel.thisThick = readCmbOptionGL()
                frmNiagaraAddPanel.thisDoorW = txtDW.Text
                frmNiagaraAddPanel.thisDoorH = txtDH.Text
                frmNiagaraAddPanel.thisUnitH = txtUH.Text
                frmNiagaraAddPanel.thisLevB = lblLev.Text
                frmNiagaraAddPanel.thisGlass = cmbGlass.SelectedItem
                frmNiagaraAddPanel.ShowDialog()
                ' panels is passed ByVal, but an array is a reference type, so this assignment
                ' lands in LeftPanel or RightPanel itself.
                If frmNiagaraAddPanel.saved Then panels(i) = frmNiagaraAddPanel.thisPanel
                frmNiagaraAddPanel.Dispose()
                Exit For
            End If
        Next
        ' The 3D model is rebuilt and the form redrawn even when the dialog was cancelled or the
        ' side was full.
        my3d()
        Display()
    End Sub
    Private Sub mnuConvertDirect_Click(sender As System.Object, e As System.EventArgs) Handles mnuToDirect.Click
        saveAsDirectGlass()
    End Sub
    Private Sub mnuExport_Click(sender As System.Object, e As System.EventArgs) Handles mnuExport.Click
        ' Export is refused, with a message, while the help box shows errors.
        If hasErrors() Then Exit Sub
        saveNiagara()
    End Sub
    Private Sub mnuImport_Click(sender As System.Object, e As System.EventArgs) Handles mnuImport.Click
        openNiagara()
    End Sub
    Private Sub mnuReset_Click(sender As System.Object, e As System.EventArgs) Handles mnuReset.Click
        ' Reset clears the configuration, then defaults are reloaded before the redraw.
        NiagaraReset()
        loadDefaults()
        Display()
    End Sub
    Private Sub mnuExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
        MyBase.Dispose()
    End Sub
    Private Sub mnuSettings_Click(sender As System.Object, e As System.EventArgs) Handles mnuSettings.Click
        frmSettings.ShowDialog()
        frmSettings.Dispose()
        Display()
    End Sub
    Private Sub mnuOptions_Click(sender As System.Object, e As System.EventArgs) Handles mnuOptions.Click
        frmNiagaraOptions.ShowDialog()
        frmNiagaraOptions.Dispose()
        Display()
    End Sub
    Private Sub mnuDeductions_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeductions.Click
        frmDeductions.showPnlHeavy = False
        frmDeductions.ShowDialog()
        frmDeductions.Dispose()
        Display()
    End Sub
    Private Sub mnuAttach_Click(sender As System.Object, e As System.EventArgs) Handles mnuAttach.Click
        ' Saved first so a new configuration exists under SerialNum before attachments are added.
        saveThis(True)
        frmAttach.OK_toMaintain = OK_toMaintain
        frmAttach.ShowDialog()
        frmAttach.Dispose()
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
    End Sub
    Private Sub mnuViewGlass_Click(sender As System.Object, e As System.EventArgs) Handles mnuViewGlass.Click
        ' Errors block the view except for a programmer. Parts are recalculated first so the view
        ' matches the current form.
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateNiagaraParts()
        frmGlassView.ShowDialog()
        frmGlassView.Dispose()
        Display()
    End Sub
    Private Sub mnuViewBom_Click(sender As System.Object, e As System.EventArgs) Handles mnuViewBom.Click
        ' Same guard and recalculation as the glass view.
        If hasErrors() And Not Programmer() Then Exit Sub
        CalculateNiagaraParts()
        frmBomView.ShowDialog()
        frmBomView.Dispose()
        Display()
    End Sub
    ''' <summary>
    ''' Submitting saves, checks for errors and for PO and builder, refreshes the unit details, then
    ''' hands the order to frmSalesOrder. The dialog's outcome decides whether the form is locked.
    ''' </summary>
    Private Sub mnuSubmit_Click(sender As System.Object, e As System.EventArgs) Handles mnuSubmit.Click
        ' The silent save may report a changed status in the help box, which then stops the submit.
        saveThis(True)
        If hasErrors() Then Exit Sub
        If tPO.Text.Trim = "" Or tBuilder.Text.Trim = "" Then
            MsgBox("PO and Builder information required", vbCritical)
            Exit Sub
        End If
        ' Also sets heavy and fab, which feed leadTimes and isThin below. Example: custom glass
        ' with a fab part gives leadTimes "HF"; without custom glass both are "", so leadTimes is
        ' "".
        updateUnitDetails()
        frmSalesOrder.thisPO = tPO.Text
        frmSalesOrder.thisBuilder = tBuilder.Text
        frmSalesOrder.leadTimes = heavy & fab
        frmSalesOrder.thisPrice = CStr(unitBOM.BomNetPrice)
        ' Once the configuration is quoted, the stored quoted price replaces the live BOM net
        ' price.
        If MyOrder(2) = 10 Then frmSalesOrder.thisPrice = MyOrder(21)
        frmSalesOrder.thisNORREVO = optNORREVO
        frmSalesOrder.thisBOM = unitBOM
        frmSalesOrder.thisCust = customer
        frmSalesOrder.thisOrder = MyOrder
        frmSalesOrder.thisSerial = SerialNum
        frmSalesOrder.restrictItemize = True
        frmSalesOrder.isThin = (heavy = "T")
        ' IIf evaluates both arguments, so PowderCoat runs even for glass-only units and its
        ' result is then discarded.
        frmSalesOrder.hasPC = IIf(glassOnly(), False, PowderCoat(cmbColor.Text))
        frmSalesOrder.ShowDialog()
        ' In-house orders reload MyOrder from the database and save the BOM, glass and picture
        ' again, adding a quote PDF if none is attached. Other created orders only set status 2
        ' locally.
        If inhouse And frmSalesOrder.createdThis Then
            MyOrder = dbConfig(CStr(SerialNum))
            Display()
            SaveBOM(SerialNum, "Niagara")
            SaveGlass(SerialNum, True)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
            If quoteAttached(SerialNum) = False Then saveQuotePdf(False)
            OK_toMaintain = False
        ElseIf frmSalesOrder.createdThis Then
            MyOrder(2) = CStr(2)
            OK_toMaintain = False
        ElseIf MyOrder(2) = 8 And RoleIsCSR() Then
            OK_toMaintain = False
        ElseIf MyOrder(2) = 9 Then
            OK_toMaintain = False
        End If
        ' PO and builder edits made in the dialog are copied back before Dispose discards them.
        tPO.Text = frmSalesOrder.tPO.Text
        tBuilder.Text = frmSalesOrder.tBuilder.Text
        frmSalesOrder.Dispose()
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Display()
    End Sub
    Private Sub mnuDefaults_Click(sender As System.Object, e As System.EventArgs) Handles mnuDefaultView.Click
        frmDefaults.CustomerNumber = tCust1.Text
        frmDefaults.ShowDialog()
        frmDefaults.Dispose()
    End Sub
    ''' <summary>
    ''' Runs on every change, so each typed character triggers a customer name lookup.
    ''' </summary>
    Private Sub tCust1_TextChanged(sender As Object, e As System.EventArgs) Handles tCust1.TextChanged
        tCust2.Text = dbCustomerName(tCust1.Text)
    End Sub
    ''' <summary>
    ''' The copy is not written here. The new serial is marked "new", and saveThis inserts its
    ''' record on the next save; the old serial is made inactive first.
    ''' </summary>
    Private Sub createNew()
        ' OrElse skips the prompt when errors exist.
        If hasErrors() OrElse MsgBox("Are you sure you want to create a new configuraton like this one ?", vbYesNo, "Create New") = MsgBoxResult.No Then Exit Sub
        ' The attachments are copied from the old serial before SerialNum changes.
        dbConfigInactive(SerialNum)
        Dim newSer As Long = dbGetNextSerial()
        If dbl(dbAttachCount(SerialNum)) > 0 Then dbCopyAttachments(SerialNum, newSer)
        SerialNum = newSer
        ' "new" makes saveThis call dbConfigInsert and dbConfigActive instead of dbConfigUpdate.
        ssSerial.Tag = "new"
        OK_toMaintain = True
        modifiedDescription = ""
        MyOrder = newOrder(SerialNum)
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        btnProject.Visible = False
        ssSerial.Text = CStr(SerialNum)
        ' In-house users keep the PO; others start with an empty one.
        If inhouse = False Then tPO.Text = ""
        tBuilder.Text = projectName()
        ckTwoPoints.Checked = False
        Display()
    End Sub
    Private Function projectName() As String
        Try
            Return Project(2)
        Catch ex As Exception
        End Try
        Return ""
    End Function
    Private Sub mnuSaveAs_Click(sender As System.Object, e As System.EventArgs) Handles mnuNew.Click, btnNew.Click
        createNew()
    End Sub
    Private Sub mnuCustomer_Click(sender As System.Object, e As System.EventArgs) Handles mnuCustomer.Click, tCust1.DoubleClick
        selectCustomer()
        Display()
    End Sub
    ''' <summary>
    ''' The location passed to the dialog is tLoc, or MyUser(5) when tLoc is empty.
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
        ' With no customer picked the boxes keep their values.
        Try
            ' Setting tCust1 fires tCust1_TextChanged, which refreshes tCust2 with the customer
            ' name.
            tCust1.Text = customer(0)
            tLoc.Text = customer(3)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Any "ERROR" in the help box counts, including "ERRORS". InStr returns its position, and a
    ''' nonzero position converts to True; silent only suppresses the message.
    ''' </summary>
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        If InStr(txtHelp.Text, "ERROR") Then
            If silent = False Then MsgBox("Check the help box for identified issues", vbCritical, "Correct Errors")
            Return True
        End If
        Return False
    End Function
    Private Sub btnReviseDate_Click(sender As System.Object, e As System.EventArgs) Handles btnReviseDate.Click
        ' Yes revises dates, No closes the prompt, and Cancel opens the cancellation dialog.
        Dim myPrompt As String = String.Format("Yes - Change Dates{0}No - Do Nothing{1}Cancel - Cancel Order", vbNewLine, vbNewLine)
        Dim myChoice As MsgBoxResult = MsgBox(myPrompt, vbYesNoCancel, "Change or Cancel")
        If myChoice = MsgBoxResult.Yes Then
            frmReviseDate.ShowDialog()
            frmReviseDate.Dispose()
        ElseIf myChoice = MsgBoxResult.Cancel Then
            frmCancelAfterOrder.TID = MyOrder(14)
            frmCancelAfterOrder.ShowDialog()
            ' A completed cancellation closes this form; the dialog is still disposed afterwards.
            If frmCancelAfterOrder.complete Then Me.Close()
            frmCancelAfterOrder.Dispose()
        End If
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If hasErrors() Then Exit Sub
        ' Not silent, so saveThis asks before saving.
        saveThis()
    End Sub
    ''' <summary>
    ''' Writes a maintainable configuration; one that can't be maintained only refreshes its glass
    ''' and picture.
    ''' </summary>
    Private Sub saveThis(Optional silent As Boolean = False)
        ' The XML goes to the temp folder under the serial, e.g. 1234.xml.
        Dim xmlfile As String = tmpPath & SerialNum.ToString & ".xml"
        ' A SerialNum of 0 or a locked form skips the full save.
        If SerialNum > 0 And OK_toMaintain Then
            If silent OrElse MsgBox("Save Changes", vbYesNo, "Niagara Series") = MsgBoxResult.Yes Then
                ' This check looks for "ERRORS", while hasErrors looks for "ERROR".
                If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
                If unitBOM Is Nothing Then Exit Sub
                ' A status changed elsewhere is not overwritten; the help box reports it.
                Dim CFG() As String = dbConfig(CStr(SerialNum))
                ' A missing stored status, as for a new serial with no record yet, skips the
                ' comparison.
                If CFG(2) IsNot Nothing AndAlso MyOrder(2) <> CFG(2) Then
                    Dim errMsg As String = String.Format("! Status changed to {0} by {1} at {2}", Status_toString(CInt(CFG(2)), CFG(68)), CFG(9), CFG(10))
                    txtHelp.Text = String.Format("ERRORS{0}{1}", vbNewLine, errMsg)
                    Exit Sub
                End If
                ' The XML is written before the database step that reads xmlfile.
                NiagaraConfigSave(xmlfile)
                If ssSerial.Tag = "new" Then
                    dbConfigInsert(SerialNum, xmlfile, "Niagara", "")
                    dbConfigActive(SerialNum)
                    ssSerial.Tag = ""
                Else
                    dbConfigUpdate(SerialNum, xmlfile)
                End If
                dbConfigUpdateCustomer(SerialNum, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
                ' Details, BOM, glass and picture are stored before MyOrder is reloaded, so
                ' MyOrder reflects the record just written.
                updateUnitDetails()
                SaveBOM(SerialNum, "Niagara")
                SaveGlass(SerialNum, True)
                PB1.Image = Camera.Bmp
                SaveImage(SerialNum, PB1.Image)
                MyOrder = dbConfig(CStr(SerialNum))
            End If
        ElseIf MyOrder(2) <> 1 Then
            SaveGlass(SerialNum, OK_toMaintain)
            PB1.Image = Camera.Bmp
            SaveImage(SerialNum, PB1.Image)
        End If
    End Sub
    ''' <summary>
    ''' serial defaults to 0, which means the current SerialNum. saveAsDirectGlass passes the new
    ''' serial, so the converted record gets this form's details. Also sets the form fields heavy,
    ''' unit and fab.
    ''' </summary>
    Private Sub updateUnitDetails(Optional serial As Long = 0)
        If serial = 0 Then serial = SerialNum
        Dim color As String = cmbColor.Text
        Dim glass As String = cmbGlass.Text
        Dim NORREVO As String = IIf(ckNORREVO.Checked, "1", "0")
        Dim ripFlag As String = IIf(hasRip, "1", "0")
        Dim Thick As String = "0", Thick2 As String = "0", Count As String = "0"
        ' A powder-coat color gains a "PC_" prefix unless it already contains "PC"; for example,
        ' "Bronze" becomes "PC_Bronze".
        If PowderCoat(color) And InStr(color, "PC") = 0 Then color = "PC_" & color
        If optGlazedKD = "Glass Only" Then color = ""
        If optGlazedKD = "Hardware Only" Then glass = "KD"
        If hasCustomGlass(unitBOM) Then
            heavy = "H"
            ' unit is "U" for "Complete Unit" and "G" for any other glazing option.
            unit = IIf(optGlazedKD = "Complete Unit", "U", "G")
            Dim HF As String = "N"
            Dim thickQty As Single = 0, thick2Qty As Single = 0
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                ' Only TEMP groups count toward the glass totals and the fab flag.
                If _Left(unitBOM(i).Name, 4) = "TEMP" Then
                    For k As Integer = 0 To unitBOM(i).ItemCount - 1
                        Dim part As String = unitBOM(i)(k).Part
                        ' Example: a TEMP group holding 2 of a TG-38 part and 1 of a TG-14 part
                        ' gives Thick "2" and Thick2 "1".
                        If InStr(part, "TG-38") > 0 Or InStr(part, "TG-12") > 0 Then thickQty += unitBOM(i)(k).Qty
                        If InStr(part, "TG-14") > 0 Or InStr(part, "TG-316") > 0 Then thick2Qty += unitBOM(i)(k).Qty
                        ' Any of these substrings anywhere in a part number sets fab to "F";
                        ' otherwise it stays "N".
                        If InStr(part, "EFP") > 0 Or InStr(part, "EM") > 0 Or InStr(part, "NH") > 0 Or InStr(part, "NF") > 0 Or InStr(part, "HS") > 0 Or InStr(part, "HC") > 0 Or InStr(part, "EHP") > 0 Or InStr(part, "NC") > 0 Or InStr(part, "RADIUS") > 0 Then HF = "F"
                    Next
                End If
            Next
            fab = HF
            Thick = CStr(thickQty) : Thick2 = CStr(thick2Qty) : Count = PanelCount().ToString
        Else
            ' Without custom glass, the three fields are blank and the counts stay "0".
            heavy = "" : unit = "" : fab = ""
        End If
        Dim p1p2 As String = IIf(ckTwoPoints.Checked, "1", "")
        dbConfigUpdateDetails(serial, color, glass, txtUH.Text, NORREVO, "0", "0", heavy, unit, fab, Thick, Thick2, Count, UnitGlass_toString(), "", ripFlag, "0", CStr(unitBOM.Qty), BomWeight(unitBOM), p1p2, prodDetail())
    End Sub
    ''' <summary>
    ''' Copies this configuration into a new Direct Glass configuration under a new serial and
    ''' copies its attachments. The source is marked converted unless its status is 4 or 5.
    ''' </summary>
    Private Sub saveAsDirectGlass()
        If InStr(txtHelp.Text, "ERRORS") Then Exit Sub
        If _Left(cmbColor.Text, 2) = "PC" Then
            MsgBox("Powder Coated color options are not translatable to Direct Glass", vbOKCancel, "Error")
            Exit Sub
        End If
        ' The source is saved first so its stored records are current before the copy.
        saveThis(True)
        Dim newSer As Long = dbGetNextSerial()
        Dim xmlfile As String = tmpPath & CStr(newSer) & ".xml"
        If newSer > 0 Then
            Dim modDesc As String = modifiedDescription
            ' modifiedDescription is blanked while the new records are written and restored at the
            ' end.
            modifiedDescription = ""
            Dim dg As New tDirect
            Dim hdwList As New List(Of hdwItem)
            Dim glsList As New List(Of glsLite)
            ' Setup and door groups become hardware lines, glass groups become lites.
            For K As Integer = 0 To unitBOM.BomItemCount - 1
                If isSetup(unitBOM(K).Name) Or isDoorAssy(unitBOM(K).Name) Then
                    For kK As Integer = 0 To unitBOM(K).ItemCount - 1
                        Dim hdw As New hdwItem
                        hdw.part = unitBOM(K)(kK).Part
                        hdw.desc = unitBOM(K)(kK).Desc
                        ' Quantities are rounded to three decimals; for example, 1.23456 becomes
                        ' 1.235.
                        hdw.quantity = Math.Round(CDbl(unitBOM(K)(kK).Qty), 3)
                        hdw.UOM = unitBOM(K)(kK).Uom
                        SeparateDescriptionForDirectOrder(unitBOM(K)(kK), hdw, cmbColor.Text)
                        hdwList.Add(hdw)
                    Next
                ElseIf _Left(unitBOM(K).Name, 1) = "T" Or _Left(unitBOM(K).Name, 1) = "S" Then
                    glsList.Add(unitBOM(K).GlassLite)
                End If
            Next
            dg.hardware = hdwList.ToArray
            dg.panels = glsList.ToArray
            DirectConfigSave(xmlfile, dg)
            ' The source serial is stored with the new record.
            dbConfigInsert(newSer, xmlfile, "Direct Glass", CStr(SerialNum))
            dbConfigUpdateCustomer(newSer, tLoc.Text, tCust1.Text, tPO.Text, tBuilder.Text)
            ' The details come from this form and unitBOM but are written under newSer.
            updateUnitDetails(newSer)
            CalculateDirectGlassBOM(dg)
            SaveBOM(newSer, "Direct")
            Dim qStr As String = ""
            If dbl(dbAttachCount(SerialNum)) > 0 Then
                dbCopyAttachments(SerialNum, newSer)
                qStr = " with Attachments included"
            End If
            ' Ordered or shipped configurations are not marked converted.
            If MyOrder(2) <> 4 And MyOrder(2) <> 5 Then
                dbConfigUpdateStatusConverted(SerialNum, CStr(newSer))
                OK_toMaintain = False
                setForm_OK_toMaintain()
            End If
            MsgBox("This order has been converted to a Direct Glass order" & qStr & vbNewLine & "New Serial number is : " & CStr(newSer), vbInformation, CStr(newSer) & " Created")
            ' MyOrder(74) records the new serial locally.
            MyOrder(74) = CStr(newSer)
            modifiedDescription = modDesc
        End If
        ' Display runs even when no serial was obtained.
        Display()
    End Sub
    Private Sub btnLoad_Click(sender As System.Object, e As System.EventArgs) Handles btnLoad.Click
        createPdf(pdfs.Load, True)
    End Sub
    Private Sub btnProd_Click(sender As System.Object, e As System.EventArgs) Handles btnProd.Click
        createPdf(pdfs.Prod, True)
    End Sub
    Private Sub btnGlass_Click(sender As System.Object, e As System.EventArgs) Handles btnGlass.Click
        createPdf(pdfs.Glass, True)
    End Sub
    Private Sub btnLabel_Click(sender As System.Object, e As System.EventArgs) Handles btnLabel.Click
        createPdf(pdfs.Label, True)
    End Sub
End Class
