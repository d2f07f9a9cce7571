Partial Public Class frmNiagara
    Inherits System.Windows.Forms.Form

    Private Sub btnQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuote.Click
        createPdf(pdfs.Quote, True)
    End Sub
    Private Sub addQuoteData(ByRef myData() As String, val As String)
        ' An empty array from Dim x(-1) has UBound -1, so the first value lands at index 0 and
        ' each call grows the array by one.
        Dim max As Integer = UBound(myData)
        ReDim Preserve myData(max + 1)
        myData(max + 1) = val
    End Sub
    Private Function collectQuoteData() As String()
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
    Private Function collectQuotePrice() As String
        'collect variables
        Dim DFIamount As Single = (PanelCount() * getItemPrice("T-NORREVO-CUBE"))
        Dim price As Single

        If RoleIsCustomerList() Then
            If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
                price = (dbl(lblPrice.Text) * dbl(txtMultiplier.Text))
                Return norrevoDifference(price, DFIamount, dbl(txtMultiplier.Text))
            Else
                price = CSng(lblPrice.Text)
                Return norrevoDifference(price, DFIamount, 1)
            End If
        Else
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
            dblAmount = (thisprice + (DFIamount * disVal))
            norrevoDifference = thisprice.ToString("#.00") & "  ( " & dblAmount.ToString("#.00") & " with NORREVO )" & disOutput
        End If
    End Function
    Private Function isProjectInGoodStatus() As Boolean
        Return True
    End Function
    Private Function createPdf(pdf As pdfs, Optional show As Boolean = True) As String
        'Save this BOM
        saveThis(True)

        'check for errors to work
        If hasErrors(False) Then Return ""

        'create output pdf
        '-----------------------------------------------
        PB1.Image = Camera.Bmp
        Dim UnitNumber As String = MyOrder(14)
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
        Dim unitSalesman As String = "(" & tCust1.Text & ") " & tCust2.Text
        Dim unitSalesmanEmail As String = customer(15)
        Dim unitNote As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") + txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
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
        Dim DocFilename As String = ""

        If pdf = pdfs.Load Then
            DocFilename = CreateLoadSheet(SerialNum, UnitNumber, unitSalesman, tPO.Text, tBuilder.Text, UnitDesiredDate, DoorSwing, UnitGlassColor, PB1.Image, unitBOM, unitSeries, unitNoteEM, unitSalesmanEmail, 1)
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
            If show Then Process.Start(DocFilename)
        Catch ex As Exception
        End Try

        Return DocFilename
    End Function
    Private Sub btnMailQuote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailQuote.Click
        saveThis(True)

        'check for errors to work
        If hasErrors(False) Then Return

        'make sure someone wants to quote without attachments
        If dbAttachCount(SerialNum) = 0 Then
            If MsgBox("Do you want to continue without customer original?", vbYesNo, "No Attachments") = vbNo Then Exit Sub
        End If

        'check admin override
        If RoleIsAdmin() Or RoleIsCSR() And MyUser(23) = "1" Then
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
        Dim bdCvs = CSng(bdStrip)
        dbConfigQuoted(SerialNum, bdCvs)
        ' Status 10 and MyOrder(21) must be set before any quote PDF is built, because
        ' collectQuotePrice reads the price from MyOrder(21) once the status is 10.
        MyOrder(2) = CStr(10)
        MyOrder(21) = CStr(bdCvs)
        OK_toMaintain = False
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()
        Dim saveQuote As Boolean
        'Auto email design group
        If Programmer() Then
            If MsgBox("Email Quote Documents?", vbYesNo) = vbYes Then
                emailQuoteOutput(tBuilder.Text, createPdf(pdfs.Quote, False))
            End If
        End If
        'Prompt to view pdf
        If MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf &
                  "View this copy", vbYesNo, "Show Copy") = vbYes Then
            saveQuote = True
        End If

        saveQuotePdf(saveQuote)
    End Sub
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
    Dim Project() As String
    Private Sub btnProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProject.Click
        ShowProjectDetail()
    End Sub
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
            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            btnQuote.Enabled = True
            btnProject.Visible = True
        End If
    End Sub

    Private Sub txtHelp_GotFocus(sender As System.Object, e As System.EventArgs)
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
End Class
