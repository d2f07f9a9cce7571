' Builds the shop's PDF documents with PDFsharp and saves each one under tmpPath. The documents
' are load sheets, production setup and door sheets, powdercoat and ripped sheets, glass sheets,
' unit, glass, powdercoat and rip labels, quote sheets, WIP work sheets and labels, and badge
' labels. Each function returns the saved file's path, or "" when there is nothing to print or an
' error was shown in a message box. Most order-based Create functions first load the order record
' into thisOrder with dbConfig. They then call a Format routine once per page; it adds a sized
' page with pdfPageSize, opens an XGraphics on it, and draws through Text, TextCenter, TextRight
' and the barcode helpers. Those helpers share the module-level cursor curX, curY and indent, so
' every routine sets curY before it draws and the output depends on the order of the calls.
' Sideways label text is drawn with GDI+ onto a bitmap, rotated a quarter turn and placed on the
' page as an image.
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.BarCodes
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports System.Drawing.Text
Imports System.IO

Module mPdfCreate
    Enum pdfs
        Load
        Prod
        Glass
        Label
        Quote
        Powder
        pcLabel
        WipLabel
        Ripped
        RipLabel
    End Enum

    ''' <summary>
    ''' Point sizes for TextRight, which takes its size as this enum; sizes above 11 (lrg, _xl, xxl)
    ''' switch it to Verdana, and xxl switches it to Microsoft Sans Serif.
    ''' </summary>
    Public Enum fSZ
        xsm = 6
        _sm = 9
        med = 11
        lrg = 13
        _xl = 18
        xxl = 28
    End Enum

    ''' <summary>
    ''' pageS holds the load sheet's page total, set in CreateLoadSheet and read by LoadSheetFormat
    ''' for the signature line and by printBomTopLevel for "Page x of y"; the label routines bump
    ''' pageN and CreateGlassSheet_M resets it to 0.
    ''' </summary>
    Dim pageN, pageS As Int32
    'Document Layout variables
    Dim indent As Int32 = 15
    ''' <summary>
    ''' Line budget for one production page: setup lines beyond it (counted by countBomSetupLines)
    ''' add a second setup page, and the powder and ripped sheets split their item lists at this
    ''' count.
    ''' </summary>
    Dim ProdLineCount = 33
    ''' <summary>
    ''' Top-level rows per load sheet page; CreateLoadSheet and printBomTopLevel set it to 21 or 25.
    ''' </summary>
    Dim LoadLineCount = 25
    ''' <summary>
    ''' curX and curY are the shared drawing cursor in points from the top-left corner; Text uses
    ''' curX when no x is given and moves it right by the text width, and curY is the baseline that
    ''' moves down by the text height on a newline. ColorDisclaimer overwrites col1 and col2 here
    ''' (to 15 and 65), and several routines shadow these columns with locals of the same name.
    ''' </summary>
    Dim curX As Int32, col1 As Int32 = 5
    Dim curY As Int32, col2 As Int32 = 110
    ''' <summary>
    ''' Vertical cursor in pixels inside the GDI+ bitmaps drawn by textSW, textSWCentered and
    ''' textSWRight; each caller sets it to 0 before starting a new bitmap.
    ''' </summary>
    Dim textCurY As Int32
    Dim col3 As Int32 = 360
    Dim col4 As Int32 = 400
    Dim col5 As Int32 = 440
    Dim col6 As Int32 = 480
    Dim col7 As Int32 = 515
    Dim col8 As Int32 = 555
    ''' <summary>
    ''' Positional fields of the current order from dbConfig; commonHeader, AddLogo (field 8),
    ''' LabelHeader, the ship-to block and the label routines read it by index, so it must be loaded
    ''' before any of them runs.
    ''' </summary>
    Dim thisOrder() As String
    ''' <summary>
    ''' Days a quote's prices hold, printed on the quote sheet.
    ''' </summary>
    Const quoteValidDays As Int32 = 30

    ''' <summary>
    ''' Merges the pages of several PDF files into one file in tmpPath named from TID and
    ''' collectionName, and returns that path, or "" for empty input or after an error.
    ''' </summary>
    Public Function combinePdfs(_Files As String, TID As String, collectionName As String) As String
        Try
            If _Files = "" Then Return ""
            ' Every file name must be followed by ";;": "a.pdf;;b.pdf;;" splits into "a.pdf",
            ' "b.pdf" and a trailing empty entry, which the loop bound Length - 2 leaves out.
            Dim s() As String = Split(_Files, ";;")
            Dim outPdf As New PdfDocument
            For i As Int32 = 0 To s.Length - 2
                Dim sourceDoc As New PdfDocument
                ' Import mode is the PDFsharp mode that lets pages of the opened document be added
                ' to another document.
                sourceDoc = PdfReader.Open(s(i), PdfDocumentOpenMode.Import)
                For n As Int32 = 0 To sourceDoc.PageCount - 1
                    Dim thispage As New PdfPage
                    thispage = sourceDoc.Pages(n)
                    ' AddPage with a page from the imported document copies that page into outPdf.
                    outPdf.AddPage(thispage)
                Next
            Next
            Dim cName As String = ""
            ' With collectionName "Job 5" and TID "Q100" the output is tmpPath & "Q100
            ' Combined-Job 5.pdf"; with no collection name it is tmpPath & "Q100.pdf".
            If collectionName <> "" Then cName = " " & "Combined" & "-" & collectionName
            Dim outFile As String = tmpPath & TID & cName & ".pdf"
            outPdf.Save(outFile)
            Return outFile

        Catch ex As Exception
            ' The error text goes to a message box and control falls through to the final Return
            ' "", so callers only see an empty path.
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' The shipping weight line, for example "Weight: 85.5 lbs".
    ''' </summary>
    Private Function printWeight(bom As qeBOM) As String
        Return $"Weight: {BomWeight(bom)} lbs"
    End Function

    ''' <summary>
    ''' Counts setups, doors and lites over the top-level items and formats them, for example "(2
    ''' Units) 2 Setup + 2 Door + 4 Lites"; it returns "" when bom.Qty is 1 and nothing matches.
    ''' </summary>
    Private Function unitSummary(bom As qeBOM) As String
        Dim iSet, iDoor, iLite As Int32

        For n As Int32 = 0 To bom.BomItemCount - 1
            ' Setups and doors count once per unit (bom.Qty) and ignore the item's own Qty, while
            ' T lites multiply the item's Qty by the unit count.
            If isSetup(bom(n).Name) Then iSet += bom.Qty
            If isDoorAssy(bom(n).Name) Then iDoor += bom.Qty
            ' S items and T items with "Door" in their description count as lites only while no
            ' door assembly has been counted yet, so their effect depends on whether a door comes
            ' earlier in the list.
            If Left(bom(n).Name, 1) = "S" And iDoor = 0 Then iLite += bom.Qty
            ' Example: bom.Qty 2 with one setup and a T panel of Qty 2 gives iSet 2 and iLite 4,
            ' so the result is "(2 Units) 2 Setup + 4 Lites".
            If Left(bom(n).Name, 1) = "T" And InStr(bom(n).Desc, "Door") = 0 Then iLite += (bom(n).Qty * bom.Qty)
            If Left(bom(n).Name, 1) = "T" And InStr(bom(n).Desc, "Door") > 0 And iDoor = 0 Then iLite += (bom(n).Qty * bom.Qty)
        Next

        Dim wk As String = ""
        ' The unit prefix appears only for more than one unit.
        If bom.Qty > 1 Then wk = $"({bom.Qty} Units) " 'Added to the begining of the unit list
        ' " + " is added after a part only when a later part will follow, so the text never ends
        ' with a separator.
        If iSet > 0 Then
            wk &= CStr(iSet) & " Setup"
            If iDoor > 0 OrElse iLite > 0 Then wk &= " + "
        End If
        If iDoor > 0 Then
            wk &= CStr(iDoor) & " Door"
            If iLite > 0 Then wk &= " + "
        End If
        ' Only the lite count takes a plural "s".
        If iLite > 0 Then wk += CStr(iLite) & " Lite" & IIf(iLite > 1, "s", "")
        Return wk

    End Function

    ''' <summary>
    ''' Draws the header block shared by the load, production, glass, powder and ripped sheets:
    ''' logo, title chosen by docType, product line, tracking ID, route, customer block and a date
    ''' block whose lines depend on docType. Most lines sit at fixed baselines, so the block has the
    ''' same layout whatever text comes before it.
    ''' </summary>
    Private Sub commonHeader(grf As XGraphics, ser As String, trk As String, cust As String,
                             po As String, job As String, color As String, ship As String,
                             tran As String, prodDesc As String, docType As String, hngSide As String, route As String)
        'ship variable is set to "not ordered" to call this routine.
        'tran is a string of 'Y' 'N' or ''.  If value = '' then it is glass sheet and transfer dates are omitted

        AddLogo(grf)
        ' The title is drawn at a fixed 13 points at x 240; a docType not listed here gets no
        ' title.
        curY = 15
        If docType = "Load" Then Text(grf, "LOAD SHEET", 13, 240, newline:=True)
        If docType = "Setup" Then Text(grf, "PRODUCTION SETUP", 13, 240, newline:=True)
        If docType = "Door" Then Text(grf, "PRODUCTION DOOR", 13, 240, newline:=True)
        If docType = "Door1" Then Text(grf, "PRODUCTION DOOR 1", 13, 240, newline:=True)
        If docType = "Door2" Then Text(grf, "PRODUCTION DOOR 2", 13, 240, newline:=True)
        If docType = "Glass" Then Text(grf, "GLASS SHEET", 13, 240, newline:=True)
        If docType = "GlassD" Then Text(grf, "GLASS SHEET", 13, 240, newline:=True)
        If docType = "Powder" Then Text(grf, "POWDERCOAT SHEET", 13, 240, newline:=True)
        If docType = "Ripped" Then Text(grf, "RIPPED SHEET", 13, 240, newline:=True)

        ' curY is reset after the title so the product line always starts at 30.
        curY = 30
        Text(grf, prodDesc & ser, 11, uline:=True, newline:=True)
        curY += 15
        Text(grf, "Tracking ID : ", 11, 35, True, True)
        ' The 18-point tracking ID moves curY down by its own height; the 5-point step back up
        ' keeps the route line close beneath it.
        Text(grf, trk, 18, Bold:=True, newline:=True)
        curY -= 5

#Region "Route Information"
        ' Glass, door glass and powder sheets leave out the route line.
        If docType <> "Glass" And docType <> "GlassD" And docType <> "Powder" Then
            ' Order field 58 equal to "1" prints "Customer Pick Up" in place of the route text.
            If thisOrder(58) = "1" Then
                Text(grf, "Customer Pick Up", 13, 35, True, newline:=False)
            Else
                Text(grf, route, 13, 35, True, newline:=False)
            End If
        End If
#End Region

        ' Text without newline leaves curY unchanged, so this step supplies the line spacing
        ' before the customer block.
        curY += 13
        Text(grf, "Customer : ", 11, 35)
        Text(grf, cust, 11, newline:=True)
        Text(grf, "Cust PO# : ", 11, 35)
        Text(grf, po, 11, newline:=True)
        Text(grf, "Job/Lot# : ", 11, 35)
        Text(grf, job, 11, newline:=True)
        ' Only docType "Glass" leaves out the colour and hinge line; "GlassD" pages still print
        ' it.
        If docType <> "Glass" Then
            Text(grf, $"{color} / {hngSide}", 11, 35, True)
        End If

        ' The date block starts at the fixed baseline 147, below the customer lines.
        curY = 147
        If ship IsNot "not ordered" Then
            ' Both glass dates become "not ordered" when order field 15 is empty; otherwise fields
            ' 48 and 49 are formatted as M/d/yy.
            Dim glassdDate As String = IIf(thisOrder(15) = "", "not ordered", CDate_(thisOrder(48), "M/d/yy"))
            Dim branchDate As String = IIf(thisOrder(15) = "", "not ordered", CDate_(thisOrder(49), "M/d/yy"))

            curY = 147
            'glass due information ....... for all sheets but the glass sheet
            If docType = "Door" Or docType = "Door1" Or docType = "Door2" Then
                Text(grf, "Glass Delivery Date: ", 11, 35, True)
                Text(grf, branchDate, 11, Bold:=True, newline:=True)
            End If

            curY = 165
            ' Door and setup pages add the build date from SetupDueDate at 13 points on the next
            ' fixed line, 165.
            If docType = "Door" Or docType = "Door1" Or docType = "Door2" Or docType = "Setup" Then
                Dim ShowDate As String = SetupDueDate(thisOrder)
                Text(grf, "Door/Setup Build Date: ", 13, 35, True)
                Text(grf, ShowDate, 13, Bold:=True, newline:=True)
            End If

            curY = 181
            ' The transfer date (field 27) prints only when tran is "Y"; glass, door glass and
            ' powder sheets never show it.
            If tran = "Y" And (docType <> "Glass" And docType <> "GlassD" And docType <> "Powder") Then
                Text(grf, "Transfer Delivery Date: ", 11, 35, True)
                Text(grf, CDate_(thisOrder(27), "M/d/yy"), 11, Bold:=True, newline:=True)
            End If

            curY = 195
            ' The load sheet gives the arrival date the larger 13-point font; every other sheet
            ' uses 11.
            If docType = "Load" Then
                Text(grf, "Customer Arrival Date: ", 13, 35, True)
                Text(grf, ship, 13, Bold:=True, newline:=True)
            Else
                Text(grf, "Customer Arrival Date: ", 11, 35, True)
                Text(grf, ship, 11, Bold:=True, newline:=True)
            End If

            ' Glass pages move up to curY 81 and print the two glass dates right-aligned, then a
            ' large centred due date 40 points further down, worked out by calculateDaysBefore
            ' from the branch date.
            If docType = "Glass" Or docType = "GlassD" Then
                curY = 81
                TextRight(grf, $"Glass Production Date: {glassdDate}", fSZ.lrg, bold:=True, newline:=True)

                curY += 4
                TextRight(grf, $"Branch Delivery Date: {branchDate}", fSZ.lrg, bold:=True, newline:=True)

                ' TextRight with newline already advanced curY; this adds extra space before the
                ' large due date.
                curY += 40
                TextCenter(grf, $"Due {calculateDaysBefore(1, branchDate, "M/d")}", 18, True)

            End If

            ' Powder pages print order field 83 as the delivery date and field 84 as the return
            ' date, both at 13 points.
            If docType = "Powder" Then
                curY = 147
                Dim dDate As String = thisOrder(17)
                Dim bDate As String = thisOrder(27)
                Dim pDate As String = thisOrder(83)
                Dim rDate As String = thisOrder(84)
                Text(grf, $"Deliver to Powdercoat: {pDate}", 13, 35, True, newline:=True)
                curY += 4
                Text(grf, $"Return from Powdercoat: {rDate}", 13, 35, True, newline:=True)
            End If

            ' Ripped pages print the rip due date, two days before the ship date in field 19.
            If docType = "Ripped" Then
                ' The rip due date comes from calculateDaysBefore with 2 days and field 19,
                ' formatted M/d/yy.
                curY = 147
                Text(grf, $"Rip Due Date: {calculateDaysBefore(2, thisOrder(19), "M/d/yy")}", 13, 35, True, newline:=True)
            End If

        Else
            ' In place of the date block, "Not Ordered" is printed at curY 147.
            Text(grf, "Not Ordered", 13, 35, True)
        End If

    End Sub

    ''' <summary>
    ''' Adds a page to s_doc, sets its size from inches at 72 points per inch and returns it; the
    ''' default 8.125 by 10.625 inches gives 585 by 765 points, and 4 by 6 gives a 288 by 432 label.
    ''' </summary>
    Private Function pdfPageSize(ByRef s_doc As PdfDocument, Optional width As Single = 8.125, Optional height As Single = 10.625) As PdfPage 'Arguments are in inches
        Dim ppg As New PdfPage
        ppg = s_doc.AddPage
        ppg.Width = width * 72
        ppg.Height = height * 72
        Return ppg
    End Function

    ''' <summary>
    ''' Prints a two-line colour-variation disclaimer at baseline 710 when desc contains "Brushed
    ''' Bronze", "Satin Brass" or "PC" anywhere; printBomTopLevel uses the same test to drop to 21
    ''' rows so the rows stay clear of it.
    ''' </summary>
    Private Sub ColorDisclaimer(grf As XGraphics, desc As String)
        If InStr(desc, "Brushed Bronze") > 0 Or InStr(desc, "Satin Brass") > 0 Or InStr(desc, "PC") > 0 Then
            curY = 710
            ' These assign the module-level col1 and col2, so they stay at 15 and 65 for any later
            ' code that reads them.
            col1 = 15
            col2 = 65
            Text(grf, "Disclaimer: ", 9, col1, True)
            Text(grf, "The selected hardware color may vary slightly depending on tone, lighting, and texture, within a spectrum of tolerance.", 9, col2, True, newline:=True)
            Text(grf, "Placing this order implies an acceptance of this variation and agreement  to Harbor Glassworks’  terms and conditions.", 9, col2, True, newline:=True)
        End If
    End Sub

    ' *************************
    ' Load Sheet
    ' *************************
    Public Function CreateLoadSheet(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, hngSide As String, route As String, Optional copies As Int32 = 1) As String
        ' Builds a load sheet of copies sets of pageS pages each and returns its path, or "" for
        ' an empty BOM or after an error. The optional test page is added after all copies.
        Try
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-Load Sheet.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Load Sheet"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser.ToString} PO#:{po}"
            End With

            ' An empty BOM returns before any page is added, so no file is written.
            If bom.BomItemCount = 0 Then Return ""
            ' One page per LoadLineCount top-level items, rounded up, so 30 items at 25 per page
            ' give 2 pages. The rows per page follow the same test as printBomTopLevel.
            LoadLineCount = If(InStr(bom.Desc, "Brushed Bronze") > 0 Or InStr(bom.Desc, "Satin Brass") > 0 Or InStr(bom.Desc, "PC") > 0, 21, 25)
            pageS = RoundUpWhole(bom.BomItemCount / LoadLineCount)

            ' Every copy repeats the whole page set, and page numbers start again at 1 for each
            ' copy.
            For c As Int32 = 1 To copies
                For i As Int32 = 1 To pageS
                    LoadSheetFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, hngSide, route, i)
                Next
            Next
            ' In Dev mode an extra page of assembly barcodes (TestingBarCodes) is appended after
            ' the copies.
            If Dev Then TestingBarCodes(grf, outputPDF, ser, trk, cust, bom)

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""


    End Function

    ''' <summary>
    ''' Draws one page with the sales order barcode and then one barcode per top-level item, 50
    ''' points apart, leaving out names that start with "STKD".
    ''' </summary>
    Private Sub TestingBarCodes(grf As XGraphics, s_doc As PdfDocument, ser As String, trk As String, cust As String, bom As qeBOM)
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc))
        curY = 0
        Dim salesOrder As String = dbGetSalesOrder(trk)
        curY += 35
        Text(grf, "Tracking ID : ", 11, 35, True, True)
        Text(grf, trk, 18, Bold:=True, newline:=True)
        curY += 13
        Text(grf, "Customer: ", 11, 35)
        Text(grf, cust, 11, newline:=True)

        'Assembly NSID following the header section
        curY += 50
        Dim myNSID As String = dbGetSalesOrderNSID(trk)
        Dim txt As String = $"NSID {myNSID} for {salesOrder}"
        ' The sales order barcode starts at x 300, on the right half of the page.
        printSmBarCode(grf, myNSID, txt, 300)

        'Do each assembly in the BOM
        For i As Int32 = 0 To bom.BomItemCount - 1
            ' STKD items get no barcode here.
            If Left(bom(i).Name, 4) <> "STKD" Then
                curY += 50
                myNSID = dbGetAssemblyNSID(bom(i).Name)
                txt = $"NSID {myNSID} for {bom(i).Name}"
                printSmBarCode(grf, myNSID, txt, 300)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Prints the BOM name and each ":"-separated piece of its description on its own bold line,
    ''' then a 2-point rule and the Q.C., Item # and Description headers; the local columns override
    ''' the module columns.
    ''' </summary>
    Private Sub printLoadSheet_Columnheaders(grf As XGraphics, bom As qeBOM)
        Dim col1 As Int32 = 15
        Dim col2 As Int32 = 80
        Dim col3 As Int32 = 300

        curY += 10
        Text(grf, bom.Name, 11, col1, True, newline:=True)
        ' A description "A : B : C" prints as three lines, each with its surrounding spaces
        ' trimmed.
        Dim stmp() As String = Split(bom.Desc, ":")
        For i As Int32 = 0 To stmp.Length - 1
            Text(grf, stmp(i).Trim, 11, col1, True, newline:=True)
        Next
        Dim Brush As Brush = Drawing.Brushes.Black
        Dim pen As Pen = New Pen(Brush, 2)
        ' The rule sits 12 points below the last description line; the header baseline then goes 5
        ' points back up, so the rule underlines the headers.
        curY += 12
        grf.DrawLine(FromGdiPlusPen(pen), 15, curY, 575, curY)

        'Column headers 
        curY -= 5
        ' The header text sits just above the rule.
        Text(grf, "Q.C.", 13, col1, True)
        Text(grf, "Item #", 13, col2, True)
        Text(grf, "Description", 13, col3, True, newline:=True)

    End Sub

    ''' <summary>
    ''' Draws one load sheet page in a fixed order: new page, common header, ship-to and terms on
    ''' the right, the unit image with weight and summary, the signature line on the last page only,
    ''' column headers, the slice of top-level rows for this page, disclaimer, sales order barcode
    ''' and finally the watermark.
    ''' </summary>
    Private Sub LoadSheetFormat(grf As XGraphics, s_doc As PdfDocument, ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, hngSide As String, route As String, page As Int32)

        ' graphics and adds the page to the Document.
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc))

        'Page Header: Logo, page number, tracing information
        commonHeader(grf, ser, trk, cust, po, job, color, ship, tran, prodDesc, "Load", hngSide, route)

#Region "Ship To Information"
        ' The ship-to block is right-aligned at 9 points, starting at baseline 65.
        curY = 65
        Dim shipToName As String = thisOrder(73)
        TextRight(grf, "Ship To:", fSZ._sm, bold:=True, newline:=True)
        ' An explicit ship-to in order field 73 holds one line per ";;"-separated piece and is
        ' printed as it stands.
        If InStr(shipToName, ";;") > 0 Then
            Dim wk() As String = Split(shipToName, ";;")
            For i As Int32 = 0 To UBound(wk)
                TextRight(grf, wk(i), fSZ._sm, newline:=True)
            Next
        Else
            ' Without field 73 the name comes from field 30, and the address is looked up from the
            ' customer (field 4) and ship-to code (field 71); entries 3 and 4 are the street lines
            ' and entries 6, 7 and 8 form the city, state and zip line.
            Dim stnm As String = thisOrder(30)
            Dim custno As String = thisOrder(4)
            Dim shipto As String = thisOrder(71)
            TextRight(grf, stnm, fSZ._sm, newline:=True)
            If shipto <> "" Then
                ' No address lines are printed when field 71 is empty or the lookup returns an
                ' empty array.
                Dim ad() As String = dbCustAddress(custno, shipto)
                If ad.Length > 0 Then
                    TextRight(grf, ad(3), fSZ._sm, newline:=True)
                    TextRight(grf, ad(4), fSZ._sm, newline:=True)
                    Dim _csz As String = $"{ad(6)}, {ad(7)}   {ad(8)}" 'cityName, state, zip
                    TextRight(grf, _csz, fSZ._sm, newline:=True)
                End If
            End If
        End If
        ' An empty right-aligned line works as a blank line before the terms.
        TextRight(grf, "", fSZ._sm, newline:=True)  'Skip a line

        Dim custInfo() As String
        Dim shipTerms As String
        custInfo = dbCustomer(thisOrder(4))

        ' Entry 18 of the customer record is printed as the shipping terms.
        shipTerms = custInfo(18)
        TextRight(grf, "Shipping Terms:", fSZ._sm, bold:=True, newline:=True)
        TextRight(grf, shipTerms, fSZ._sm, newline:=True)


#End Region

#Region "Glass Sheet"
        Dim drawImg As PdfSharp.Drawing.XImage
        drawImg = FromGdiPlusImage(img)
        ' The image is drawn at half its pixel size with its top-left corner at (15, 230).
        grf.DrawImage(drawImg, 15, 230, drawImg.PixelWidth * 0.5, drawImg.PixelHeight * 0.5)
        ' An image narrower than 25 pixels is treated as no picture: weight and summary move up to
        ' 220 and 240 and the table starts at 275, instead of 420, 440 and 475 below the picture.
        If img.Width < 25 Then
            curY = 220
            Text(grf, printWeight(bom), 11, 310, True)
            curY = 240
            Text(grf, unitSummary(bom), 13, 310, True)
            curY = 275
        Else
            ' These baselines clear a picture drawn at half size from y 230.
            curY = 420
            Text(grf, printWeight(bom), 11, 310, True)
            curY = 440
            Text(grf, unitSummary(bom), 13, 310, True)
            curY = 475
        End If
#End Region

#Region "Add the columnar headers"
        ' The signature lines print only on the last page, where page equals pageS.
        If page = pageS Then
            Text(grf, "Cust Signature:____________________________ Date:___________", 11, 235, newline:=True)
            Text(grf, "(Received Complete)", 11, 235, newline:=True)
        End If

        ' The column headers continue from the curY left by the branch above.
        printLoadSheet_Columnheaders(grf, bom)
#End Region

        'Print the BOM detail information
        printBomTopLevel(grf, bom, page)

        ColorDisclaimer(grf, bom.Desc)

#Region "Assembly NSID"
        'Assembly NSID full width at the bottom of the sheet
        Dim salesOrder As String = dbGetSalesOrder(trk)
        Dim myNSID As String = dbGetSalesOrderNSID(trk)
        Dim txt As String = $"NSID {myNSID} for {salesOrder}"
        ' The sales order barcode starts 35 points above the page bottom, below the rows.
        curY = grf.PageSize.Height - 35
        printSmBarCode(grf, myNSID, txt, 35)

#End Region



        ' FinishWatermarkText leaves the page rotated, so it must stay the last drawing on the
        ' page.
        FinishWatermarkText(grf, color)

    End Sub

    ''' <summary>
    ''' Prints this page's slice of top-level rows: type label, item number, description with a font
    ''' chosen by length, and total quantity. VAR items list their sub-parts beneath, then the
    ''' footer shows "Page x of pageS".
    ''' </summary>
    Private Sub printBomTopLevel(grf As XGraphics, bom As qeBOM, page As Int32)
        Dim col1 As Int32 = 10
        Dim col2 As Int32 = 80
        Dim col3 As Int32 = 290
        Dim col4 As Int32 = 545

        If InStr(bom.Desc, "Brushed Bronze") > 0 Or InStr(bom.Desc, "Satin Brass") > 0 Or InStr(bom.Desc, "PC") > 0 Then
            LoadLineCount = 21
        Else
            LoadLineCount = 25
        End If

        ' With 25 rows per page and 30 items, page 2 covers items 25 to 49, which the next line
        ' clips to 29.
        Dim itemStart As Int32 = (page - 1) * LoadLineCount
        Dim itemStop As Int32 = page * LoadLineCount - 1
        If itemStop > bom.BomItemCount - 1 Then itemStop = bom.BomItemCount - 1
        curY += 3
        Dim detailLine As String
        Dim Typ, Qty As String
        ' tdn counts door assemblies seen during this call only, so it starts at 0 on each page.
        Dim tdn As Integer
        For iNum As Int32 = itemStart To itemStop
            ' The printed quantity is the item's Qty times the unit count: 2 per unit over 3 units
            ' shows "6ea".
            Typ = "" : Qty = CStr(bom(iNum).Qty * bom.Qty) & "ea"
            ' The checks run in order and a later match overwrites Typ; an item that matches none
            ' prints with a blank type.
            If isSetup(bom(iNum).Name) Then Typ = "O  Setup:"
            If isDoorAssy(bom(iNum).Name) Then
                Typ = "O  Door:"
                tdn += 1
            End If
            ' S items and door-glass T items print as lites only while no door has been seen on
            ' this page.
            If Left(bom(iNum).Name, 1) = "S" And tdn = 0 Then Typ = "O  Lite:"
            If Left(bom(iNum).Name, 1) = "T" And InStr(bom(iNum).Desc, "Door") > 0 And tdn = 0 Then Typ = "O  Lite:"
            If Left(bom(iNum).Name, 1) = "T" And InStr(bom(iNum).Desc, "Door") = 0 Then Typ = "O  Lite:"

            'Consolidate Same Door thickness for carded doors.
            If Left(bom(iNum).Name, 1) = "S" And tdn > 0 Then Continue For
            ' Once a door assembly is on the page, S items and door-glass T items are skipped
            ' because the door row stands for them; skipped rows still use up places in this
            ' page's slice.
            If Left(bom(iNum).Name, 1) = "T" And InStr(bom(iNum).Desc, "Door") > 0 And tdn > 0 Then Continue For

            Text(grf, Typ, 13, col1)
            Text(grf, bom(iNum).Name, 13, col2)
            ' Descriptions over 45 characters print at 9 points, 36 to 45 characters at 11, and
            ' shorter ones at 13.
            If Len(bom(iNum).Desc) > 45 Then
                Text(grf, bom(iNum).Desc, 9, col3)
            ElseIf Len(bom(iNum).Desc) > 35 Then
                Text(grf, bom(iNum).Desc, 11, col3)
            Else
                Text(grf, bom(iNum).Desc, 13, col3)
            End If
            Text(grf, Qty, 13, col4, True, newline:=True)

            'Group assembly add mic to carded doors
            If _Left(bom(iNum).Name, 3) = "VAR" Then
                ' For VAR assemblies every component except those starting with "M-SUB" gets a
                ' 9-point line of quantity, unit and part; a part of "CS" prints its description
                ' in place of the code.
                For t As Int32 = 0 To bom(iNum).ItemCount - 1

                    If _Left(bom(iNum).Item(t).Part, 5) <> "M-SUB" Then
                        Text(grf, CStr(bom(iNum).Item(t).Qty), 9, 100)
                        Text(grf, bom(iNum).Item(t).Uom & " : ", 9, 125)
                        If bom(iNum).Item(t).Part = "CS" Then
                            Text(grf, bom(iNum).Item(t).Desc, 9, 150, newline:=True)
                        Else
                            Text(grf, bom(iNum).Item(t).Part, 9, 150, newline:=True)
                        End If
                    End If
                Next
                ' Extra space after the component list before the next top-level row.
                curY += 13
            End If

        Next
        'Page Number
        curY = grf.PageSize.Height - 23
        ' The footer baseline is 23 points above the bottom, and "CONTINUED ON NEXT PAGE" is added
        ' on every page but the last.
        TextCenter(grf, $"Page:{page} of {pageS}", 9, newline:=True)
        If page < pageS Then TextCenter(grf, "CONTINUED ON NEXT PAGE", 9, Bold:=True)

    End Sub

    ' *************************
    ' Production Sheet
    ' *************************
    Private Function countBomSetupLines(bom As qeBOM) As Int32
        ' Counts the lines the setup detail will take: one heading per setup assembly, one per
        ' item outside section "X", and one per ";"-separated piece of each instruction. A setup
        ' with three items, one of them having the instruction "a;b", counts 1 + 3 + 2 = 6.
        Dim n As Int32 = 0
        For i As Int32 = 0 To bom.BomItemCount - 1
            If isSetup(bom(i).Name) Then
                n += 1
                For k As Int32 = 0 To bom(i).ItemCount - 1
                    If bom(i).Item(k).section = "X" Then Continue For
                    n += 1
                    'Deal with additional instruction lines
                    If bom(i).Item(k).instruction <> "" Then
                        Dim s() As String = Split(bom(i).Item(k).instruction, ";")
                        n += s.Length
                    End If
                Next
            End If
        Next
        Return n
    End Function
    ''' <summary>
    ''' True as soon as any top-level item is a door-1 assembly or an isPacificDoor item.
    ''' </summary>
    Private Function HasDoorAssy1(bom As qeBOM) As Boolean
        Dim n As Int32 = 0
        For i As Int32 = 0 To bom.BomItemCount - 1
            If isDoorAssy1(bom(i).Name) Then Return True
            If isPacificDoor(bom(i).Name) Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' True as soon as any top-level item is a door-2 assembly.
    ''' </summary>
    Private Function HasDoorAssy2(bom As qeBOM) As Boolean
        Dim n As Int32 = 0
        For i As Int32 = 0 To bom.BomItemCount - 1
            If isDoorAssy2(bom(i).Name) Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the last item index of setup assembly a that goes on setup page 1: -1 when page 1
    ''' fills before a, and a's last item when page 1 does not fill within a. It counts the way
    ''' countBomSetupLines does, but j counts only the current setup's lines and leaves out
    ''' instruction lines while n includes them. One setup of 40 plain items returns 32, so page 1
    ''' prints items 0 to 32 and page 2 prints items 33 to 39.
    ''' </summary>
    Private Function setupLineStop(bom As qeBOM, a As Int32) As Int32
#Region "Find ending top level assembly on Setup Page 1"
        'Setup the start and end of the setup line count
        Dim n As Int32 = 0
        Dim j As Int32 = 0

        For i As Int32 = 0 To bom.BomItemCount - 1
            If isSetup(bom(i).Name) Then
                n += 1
                j = 1
                For k As Int32 = 0 To bom(i).ItemCount - 1
                    If bom(i).Item(k).section = "X" Then Continue For
                    n += 1
                    j += 1
                    'Deal with additional instruction lines
                    If bom(i).Item(k).instruction <> "" Then
                        Dim s() As String = Split(bom(i).Item(k).instruction, ";")
                        n += s.Length
                    End If
                    ' The item that pushes the running count past ProdLineCount belongs on page 2,
                    ' so j steps back one before leaving the item loop.
                    If n > ProdLineCount Then
                        j -= 1
                        Exit For
                    End If
                Next
            End If
            ' The outer check fires right after the inner break, and also when a setup's heading
            ' or its last lines went over the budget; j steps back one more here.
            If n > ProdLineCount Then
                j -= 1
                ' When the budget runs out in a setup before a, page 1 holds none of a's items,
                ' and printSetup_Detail's page-1 range 0 to -1 prints nothing.
                If i < a Then Return -1
                Exit For
            End If
            ' Reaching a without overflow means all of a's items fit on page 1.
            If i = a Then Return bom(a).ItemCount - 1
        Next
        Return j
#End Region
    End Function

    'Create Production Sheet
    Public Function CreateProdSheet(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, hngSide As String, route As String, vill As String, Optional SetupOnly As Boolean = False, Optional DoorOnly As Boolean = False) As String
        ' Builds the production sheet: setup pages for the master copy and for each unit, then the
        ' door pages once after the master setup pages. It returns "" when the BOM holds only T
        ' items, when SetupOnly finds no setup lines, when DoorOnly finds no door, or after an
        ' error.
        Try
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-Production Sheet.pdf"
            If SetupOnly Then fName = $"{tmpPath}{ser}-Setup Prod Sheet.pdf"
            If DoorOnly Then fName = $"{tmpPath}{ser}-Door Prod Sheet.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Production Sheet"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#:{po}"
            End With

            'Don't print a page full(s) of transfer bars if this order is only transfer bars
            Dim itsOnlyTransfers As Boolean = True
            ' An empty BOM also leaves itsOnlyTransfers True and so returns "".
            For i As Int32 = 0 To bom.BomItemCount - 1
                If Left(bom(i).Name, 1) <> "T" Then
                    itsOnlyTransfers = False
                    Exit For
                End If
            Next
            ' Returns before any page is added, so nothing is saved.
            If itsOnlyTransfers Then Return ""

            'pages per unit is 1 + the number of setup pages needed
            'units paged by bom.Qty
            Dim iUnits As Int32 = 1 + bom.Qty
            Dim setupPagesPerUnit As Int32 = 1

            'Determine if there are second setup pages for this order
            Dim LineCount As Int32 = countBomSetupLines(bom)
            ' Setup pages never go above two per copy, whatever the line count.
            If LineCount > ProdLineCount Then setupPagesPerUnit += 1
            For i As Int32 = 1 To iUnits
                ' DoorOnly leaves out every setup page but still walks the copies so the door
                ' pages are made with the first one.
                If LineCount > 0 And Not DoorOnly Then
                    For t As Int32 = 1 To setupPagesPerUnit
                        ProdSetupFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, t, setupPagesPerUnit, hngSide, route, vill, i, LineCount)
                    Next
                ElseIf LineCount = 0 And SetupOnly Then
                    ' SetupOnly with no setup lines returns during the first copy, before anything
                    ' is saved.
                    Return ""
                End If

                'Handle Door printing
                If i = 1 Then
                    'Go through items looking for doors to be printed.
                    '   Note that the door(s) with the GS1 or GS3 tags are the setup doors that go out with this order.
                    '   Other doors with GS2 are just ordered with this unit as a component.
                    If (HasDoorAssy1(bom) Or HasDoorAssy2(bom)) And Not SetupOnly Then
                        ' Door pages are printed only with the master copy (i = 1) and never in
                        ' SetupOnly mode.
                        Dim DoorPages As Int32 = 1
                        ' Both door kinds give two door pages, titled "PRODUCTION DOOR 1" and
                        ' "PRODUCTION DOOR 2" through ProdDoorFormat.
                        If HasDoorAssy1(bom) And HasDoorAssy2(bom) Then DoorPages = 2
                        If HasDoorAssy1(bom) And HasDoorAssy2(bom) Then ProdDoorFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, 1, DoorPages, hngSide, route, vill, i)
                        If HasDoorAssy2(bom) And HasDoorAssy1(bom) Then ProdDoorFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, 2, DoorPages, hngSide, route, vill, i)
                        ' With only one door kind a single page is printed as page 1 of 1;
                        ' printBOM_DoorDetail then also shows door-2 assemblies on that page.
                        If HasDoorAssy1(bom) And Not HasDoorAssy2(bom) Then ProdDoorFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, 1, DoorPages, hngSide, route, vill, i)
                        If HasDoorAssy2(bom) And Not HasDoorAssy1(bom) Then ProdDoorFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, 1, DoorPages, hngSide, route, vill, i)
                    ElseIf Not HasDoorAssy1(bom) And Not HasDoorAssy2(bom) And DoorOnly Then
                        ' DoorOnly with no door assembly of either kind returns "" without saving.
                        Return ""
                    End If
                End If
            Next

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Prints, at the top of a production, powder or ripped page, the header lines of order field
    ''' 72, the remake note, the copy label and then the BOM name, description, rule and the Item #,
    ''' Description, Qty, U/M and Q.C. headers.
    ''' </summary>
    Private Sub printBOM_ColumnHeaders(grf As XGraphics, bom As qeBOM, copy As Int32)
        Dim col0 As Int32 = 15
        Dim col1 As Int32 = 160
        Dim col3 As Int32 = 485
        Dim col4 As Int32 = 515
        Dim col5 As Int32 = 545

        ' ty keeps the baseline for the BOM name, 10 below the entry curY, because the lines above
        ' jump around the page before it.
        Dim ty As Int32 = curY + 10
        ' The right-aligned field-72 lines and remake note start 15 points above the entry curY.
        curY += -15
#Region "Print Remake column and BOM header detail"
        ' Order field 72 holds ";;"-separated lines printed right-aligned at 9 points.
        If thisOrder(72) <> "" Then
            Dim hdr() As String = Split(thisOrder(72), ";;")
            For i As Int32 = 0 To UBound(hdr)
                TextRight(grf, hdr(i), fSZ._sm, newline:=True)
            Next
        End If

        ' A non-empty field 67 adds a bold "Remake:" line.
        If thisOrder(67) <> "" Then TextRight(grf, $"Remake: {thisOrder(67)}", fSZ.med, 15, True, newline:=True)

        ' The copy label is drawn at the top of the page (baseline 30): copy 0 shows "2 units",
        ' copy 1 "Master Copy: 2 units", and copy 3 "Unit Copy: 2 of 2".
        If bom.Qty > 0 Then
            curY = 30
            If copy = 0 Then
                Text(grf, $"{bom.Qty} unit{IIf(bom.Qty > 1, "s", "")}", 13, 280, True, newline:=True)
            ElseIf copy = 1 Then
                Text(grf, $"Master Copy: {bom.Qty} unit{IIf(bom.Qty > 1, "s", "")}", 13, 240, True, newline:=True)
            ElseIf copy > 1 Then
                Text(grf, $"Unit Copy: {copy - 1} of {bom.Qty}", 13, 240, True, newline:=True)
            End If
        End If
        ' Returns to the saved baseline so the BOM name prints below the header block whatever the
        ' lines above did.
        curY = ty

        Text(grf, bom.Name, 11, bold:=True, newline:=True)
        Dim stmp() As String = Split(bom.Desc, ":")
        For i As Int32 = 0 To stmp.Length - 1
            Text(grf, stmp(i).Trim, 11, bold:=True, newline:=True)
        Next
        Dim Brush As Brush = Drawing.Brushes.Black
        Dim pen As Pen = New Pen(Brush, 2)
        curY += 15
        ' The 2-point rule sits 15 points below the last description line; the headers are then
        ' drawn 5 points above it.
        grf.DrawLine(FromGdiPlusPen(pen), 15, curY, 575, curY)


        'Column headers 
        curY -= 5
        Text(grf, "Item #", 11, col0, True)
        Text(grf, "Description", 11, col1, True)
        Text(grf, "Qty", 11, col3, True)
        Text(grf, "U/M", 11, col4, True)
        Text(grf, "Q.C.", 11, col5, True, newline:=True)

#End Region


    End Sub

    ''' <summary>
    ''' Draws one setup page: new page, unit image at the top right, common header, optional powder
    ''' and resource markers, column headers, the setup detail for this page, disclaimer, footer and
    ''' watermark.
    ''' </summary>
    Private Sub ProdSetupFormat(grf As XGraphics, s_doc As PdfDocument, ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, page As Int32, pages As Int32, hngSide As String, route As String, vill As String, copy As Int32, SetupLineCount As Int32)
        ' graphics object. We need this re-direct new output.
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc))  ' Create new page
        Dim drawImg As PdfSharp.Drawing.XImage
        drawImg = FromGdiPlusImage(img)
        ' The unit image is scaled to 0.43 of its pixel size at (380, 15), to the right of the
        ' header text.
        grf.DrawImage(drawImg, 380, 15, drawImg.PixelWidth * 0.43, drawImg.PixelHeight * 0.43)

        'Page Header: Logo, page number, tracing information
        commonHeader(grf, ser, trk, cust, po, job, color, ship, tran, prodDesc, "Setup", hngSide, route)

        'Powder Color identifier
        If PowderCoat(color) Then
            ' "POWDER COAT" sits at baseline 210, centred over the column area.
            curY = 210
            Text(grf, "POWDER COAT", 13, 230, True, newline:=True)
        End If

        ' vill "1" draws the theVill resource at 0.6 scale at (270, 170).
        If vill = "1" Then
            Dim theVill As XImage
            theVill = FromGdiPlusImage(My.Resources.theVill)
            grf.DrawImage(theVill, 270, 170, theVill.PixelWidth * 0.6, theVill.PixelHeight * 0.6)
        End If
        ' The column headers always start from baseline 225.
        curY = 225

#Region "Add the columnar headers and list bom unique components"
        ' Column headers and the copy label come before the detail lines, which start at a fixed
        ' 301.
        Call printBOM_ColumnHeaders(grf, bom, copy)

        '1.  If the full setup takes 1 page, line setup detail
        '2.  If the full setup takes 2 pages, call setup detail lines cordionnately.

        If SetupLineCount <= ProdLineCount Then
            'Setup setail fits on 1 page
            If page = 1 Then Call printBOM_SetupDetail(grf, bom, copy, 0, trk, tran)  'Setup detail line items in the BOM detail - add supers and carded deiles
        Else
            'Detail does not fit on 1 page ... split setup pages
            If page = 1 Then Call printBOM_SetupDetail(grf, bom, copy, 1, trk, tran)  'Setup detail line items in the BOM detail - add supers and carded deiles
            ' Page 2 prints only the items after setupLineStop.
            If page = 2 Then Call printBOM_SetupDetail(grf, bom, copy, 2, trk, tran)  'Setup detail line items in the BOM detail - add supers and carded deiles
        End If

#End Region

        ColorDisclaimer(grf, bom.Desc)

        ' Footer 23 points above the bottom; "CONTINUED ON NEXT PAGE" appears only on page 1 of 2.
        curY = grf.PageSize.Height - 23
        TextCenter(grf, $"Page:{page} of {pages}", 9, newline:=True)
        If page < pages Then TextCenter(grf, "CONTINUED ON NEXT PAGE", 9, Bold:=True)


        ' Drawn last because it leaves the page transform rotated.
        FinishWatermarkText(grf, color)

    End Sub

    ''' <summary>
    ''' For each setup assembly: a heading with name, description and quantity, then its item lines
    ''' for setupPage, then its pick barcode at the page bottom. setupPage 0 prints every item; 1
    ''' and 2 split the items at setupLineStop.
    ''' </summary>
    Private Sub printBOM_SetupDetail(grf As XGraphics, bom As qeBOM, copy As Int32, setupPage As Int32, trk As String, tran As String)
        'Setup Page detail lines

        '   Only printing information about Top Level Setup assemblies


#Region "Assembly Detail"
        curY += 8
        For i As Int32 = 0 To bom.BomItemCount - 1
            If isSetup(bom(i).Name) Then
                Dim ba As qeBOM = bom(i)
                ' Each setup heading starts at the fixed baseline 301, just below the column
                ' headers.
                curY = 301
                Text(grf, $"{ba.Name} : ", 13, 15, True)
                Dim ty As String
                ' The second page's heading marks the description as continued.
                If setupPage = 2 Then
                    ty = $"{ba.Desc} cont'd" 'Label to assembly line second setup page
                Else
                    ty = ba.Desc
                End If
                ' Headings over 40 characters drop to 11 points so they fit beside the name.
                If Len(ty) > 40 Then
                    Text(grf, ty, 11, bold:=True) ' need to  print longer label names in smaller font
                Else
                    Text(grf, ty, 13, bold:=True)
                End If
                ' And binds tighter than OrElse, so the total shows when the assembly's own Qty is
                ' above 1, or when there are several units and this is the master copy: Qty 1 over
                ' 3 units shows "3ea" on copy 1 and nothing on copy 2.
                If ba.Qty > 1 OrElse bom.Qty > 1 And copy = 1 Then
                    'Only show the multiple quantities on the first master copy page.
                    Text(grf, $"{ba.Qty * bom.Qty}ea", 13, 550, True)
                End If
                curY += 15

#Region "Top Level Detail Line Items"
                ' The item lines continue from the curY set just above.
                printSetup_Detail(grf, bom, i, setupPage)
#End Region

#Region "Top level assembly pick bar code"
                ' The pick barcode is placed 35 points above the page bottom, whatever curY the
                ' detail reached.
                curY = grf.PageSize.Height - 35
                Dim nsid As String = dbGetAssemblyNSID(ba.Name)
                Dim ntxt As String = $"NSID {nsid} for Assembly {ba.Name}"
                printSmBarCode(grf, nsid, ntxt, 35)
#End Region
            End If

        Next
#End Region
    End Sub

    ''' <summary>
    ''' Prints the item lines of setup assembly i for one setup page: part, description, quantity,
    ''' unit, a Q.C. "O", then one bold line per ";"-separated instruction piece.
    ''' </summary>
    Private Sub printSetup_Detail(grf As XGraphics, bom As qeBOM, i As Int32, setupPage As Int32)
        'Part -                 Con qtyfee                                  ite
        Dim col1 As Int32 = 15
        Dim col2 As Int32 = 160
        Dim col3 As Int32 = 485
        Dim col4 As Int32 = 515
        Dim col5 As Int32 = 555

        ' Setting the module indent to 15 makes each newline return curX to 15.
        indent = 15
        Dim Brush As Brush = Drawing.Brushes.Black
        Dim pen As Pen = New Pen(Brush, 2)
        Dim Typ As String = "O"

        Dim itemStart As Int32
        Dim itemStop As Int32

        ' Page 1 runs from item 0 to setupLineStop and page 2 from the next item to the end; when
        ' setupLineStop is -1, page 1 prints nothing and page 2 starts at 0.
        If setupPage = 1 Then
            itemStart = 0
            itemStop = setupLineStop(bom, i)
        ElseIf setupPage = 2 Then
            itemStart = setupLineStop(bom, i) + 1
            itemStop = bom(i).ItemCount - 1
        Else
            itemStart = 0
            itemStop = bom(i).ItemCount - 1
        End If

        'Setup assemblies
        For n As Int32 = itemStart To itemStop
            ' Section "X" items are never printed, matching countBomSetupLines and setupLineStop,
            ' which do not count them.
            If bom(i).Item(n).section = "X" Then Continue For
            ' A description starting with "Blue" adds a highlighted 9-point "Install Kit" tag at x
            ' 75 on the same line.
            If Left(bom(i).Item(n).Desc, 4) = "Blue" Then Text(grf, "Install Kit", 9, 75, False, False, True)
            Text(grf, bom(i).Item(n).Part, 11, col1)
            Dim _item As String = bom(i).Item(n).Desc
            ' The text before the first comma prints bold, and the rest follows in normal weight
            ' with a leading space, comma included: "-4 end flange, joint filler" prints "-4 end
            ' flange" bold, then " , joint filler". With no comma the whole description prints
            ' bold.
            If Left(_item, 1) = "-" Then
                'Breaking up lines that list the masonry almost line the masonry price book
                '   -4-3/4"x17-1/2" end flange, joint filler, short leg
                Dim bp As Int32 = InStr(_item & ",", ",")
                Text(grf, Left(_item, bp - 1), 11, col2, True)
                Text(grf, $" {Mid(_item, bp)}", 11)
            Else
                ' Descriptions longer than 45 characters drop to 9 points to stay within the
                ' quantity column at 485.
                If Len(_item) > 45 Then
                    Text(grf, _item, 9, col2)
                Else
                    Text(grf, _item, 11, col2)
                End If
            End If
            ' The item's own quantity is printed, not multiplied by the unit count.
            Text(grf, CStr(bom(i).Item(n).Qty), 11, col3)
            Text(grf, bom(i).Item(n).Uom, 11, col4)
            Text(grf, Typ, 11, col5, True, newline:=True)

#Region "Addtional Instruction Line support"
            'Print instruction(s) for this line item
            If bom(i).Item(n).instruction <> "" Then
                ' Each instruction piece takes its own line in the description column, as counted
                ' by countBomSetupLines.
                Dim s() As String = Split(bom(i).Item(n).instruction, ";")
                For t As Int32 = 0 To UBound(s)
                    Text(grf, s(t), 11, col2, True, newline:=True)
                Next
            End If
#End Region

        Next

    End Sub

    'Print Door page(s) of a Production Sheet
    Private Sub ProdDoorFormat(grf As XGraphics, s_doc As PdfDocument, ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, page As Int32, pages As Int32, hngSide As String, route As String, vill As String, copy As Int32)

        ' graphics and adds the page to the Document.
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc))
        ' Draws one door page: new page, unit image, header titled "PRODUCTION DOOR", or
        ' "PRODUCTION DOOR 1" or "2" when there are two door pages, markers, column headers, door
        ' detail, disclaimer, footer and watermark.
        Dim drawImg As PdfSharp.Drawing.XImage
        drawImg = FromGdiPlusImage(img)
        grf.DrawImage(drawImg, 380, 15, drawImg.PixelWidth * 0.45, drawImg.PixelHeight * 0.45)

        'Page Header: Logo, page number, tracing information
        Dim pgType As String = "Door"
        ' With two pages pgType becomes "Door1" or "Door2", matching the titles in commonHeader.
        If pages > 1 Then pgType = "Door" & page
        commonHeader(grf, ser, trk, cust, po, job, color, ship, tran, prodDesc, pgType, hngSide, route)

#Region "Door Specific Headers"
        'Powder Color identifier
        If PowderCoat(color) Then
            curY = 210
            Text(grf, "POWDER COAT", 13, 230, True, newline:=True)
        End If

        If vill = "1" Then
            Dim theVill As XImage
            theVill = FromGdiPlusImage(My.Resources.theVill)
            grf.DrawImage(theVill, 270, 170, theVill.PixelWidth * 0.6, theVill.PixelHeight * 0.6)
        End If
        ' Door detail also starts from the fixed header baseline 225.
        curY = 225
#End Region

#Region "Add the columnar headers and list bom unique components"
        Call printBOM_ColumnHeaders(grf, bom, copy)

#Region "Door Fabrication Detail"
        ' printBOM_DoorDetail picks which door assemblies belong on this page.
        Call printBOM_DoorDetail(grf, bom, page, copy, trk, tran, pages)
#End Region

#End Region

        ColorDisclaimer(grf, bom.Desc)

        ' The door footer shows only "Page x of y", without a continuation note.
        curY = grf.PageSize.Height - 23
        TextCenter(grf, $"Page:{page} of {pages}", 9, newline:=True)

        ' Drawn last because it leaves the page transform rotated.
        FinishWatermarkText(grf, color)

    End Sub

    ''' <summary>
    ''' Prints each door assembly that belongs on drPage: heading, item lines, the door glass items
    ''' for this page, a stock-door banner for isPacificDoor items, and the pick barcode.
    ''' </summary>
    Private Sub printBOM_DoorDetail(grf As XGraphics, bom As qeBOM, drPage As Int32, copy As Int32, trk As String, tran As String, pages As Int32)

        curY += 8
        For i As Int32 = 0 To bom.BomItemCount - 1
            ' Door-1 and isPacificDoor assemblies go on page 1, door-2 assemblies on page 2, and
            ' door-2 assemblies also go on page 1 when there is only one door page.
            If (isDoorAssy1(bom(i).Name) Or isPacificDoor(bom(i).Name)) And drPage = 1 OrElse (isDoorAssy2(bom(i).Name) And drPage = 2) OrElse (isDoorAssy2(bom(i).Name) And drPage = 1 And pages = 1) Then

                Dim ba As qeBOM = bom(i)
                ' Each door heading starts at the fixed baseline 301.
                curY = 301
                Text(grf, $"{ba.Name} : ", 13, 15, True)
                If Len(ba.Desc) > 40 Then
                    Text(grf, ba.Desc, 11, bold:=True) ' need to  print longer label names in smaller font
                Else
                    Text(grf, ba.Desc, 13, bold:=True)
                End If
                ' Same rule as the setup heading: the assembly's Qty above 1, or several units on
                ' the master copy.
                If ba.Qty > 1 OrElse bom.Qty > 1 And copy = 1 Then
                    'Only show the multiple quantities on the first master copy page.
                    Text(grf, $"{ba.Qty * bom.Qty}ea", 13, 550, True)
                End If
                curY += 15

#Region "Door Fabrication Detail Line Items"
                'Door assembly detail
                printDoor_Detail(grf, ba)

                'Printing Each Glass Line item.
                printDoor_Glass(grf, bom, drPage, copy)

#End Region
#Region "Pacific Door Specific Header"
                ' isPacificDoor items get their name and a 28-point "STOCK DOOR" banner centred at
                ' x 260, at baseline 660.
                If isPacificDoor(bom(i).Name) Then
                    curY = 660
                    TextCenter(grf, bom(i).Name, 13, True, newline:=True, midPt:=260)
                    curY += 10
                    TextCenter(grf, "STOCK DOOR", 28, True, midPt:=260)
                End If
#End Region

#Region "Assembly pick bar code"
                ' The pick barcode goes 35 points above the bottom, after the banner.
                curY = grf.PageSize.Height - 35
                Dim nsid As String = dbGetAssemblyNSID(ba.Name)
                Dim ntxt As String = $"NSID {nsid} for Assembly {ba.Name}"
                printSmBarCode(grf, nsid, ntxt, 35)
#End Region
            End If

        Next

    End Sub

    ''' <summary>
    ''' Prints every item of one door assembly except section "X" ones, with instruction lines;
    ''' unlike the setup detail it has no page split, no length-based font and no Install Kit tag.
    ''' </summary>
    Private Sub printDoor_Detail(grf As XGraphics, bom As qeBOM)
        'Part -                 Con qtyfee                                  ite
        Dim col1 As Int32 = 15
        Dim col2 As Int32 = 160
        Dim col3 As Int32 = 485
        Dim col4 As Int32 = 515
        Dim col5 As Int32 = 555

        ' Resets the module indent so newlines return to x 15.
        indent = 15
        Dim Brush As Brush = Drawing.Brushes.Black
        Dim pen As Pen = New Pen(Brush, 2)
        Dim Typ As String = "O"

        ' All items of the door assembly print on this page.
        For n As Int32 = 0 To bom.ItemCount - 1
            If bom.Item(n).section = "X" Then Continue For

            Text(grf, bom.Item(n).Part, 11, col1)
            Dim sdsc As String = bom.Item(n).Desc
            ' Descriptions starting with "-" print bold up to the first comma and normal weight
            ' from the comma on; with no comma the whole text is bold.
            If Left(sdsc, 1) = "-" Then
                'Breaking up lines that list the masonry almost line the masonry price book
                '   -4-3/4"x17-1/2" end flange, joint filler, short leg
                Dim bp As Int32 = InStr(sdsc & ",", ",")
                Text(grf, Left(sdsc, bp - 1), 11, col2, True)
                Text(grf, $" {Mid(sdsc, bp)}", 11)
            Else
                ' Other descriptions always print at 11 points, whatever their length.
                Text(grf, sdsc, 11, col2)

            End If
            Text(grf, CStr(bom.Item(n).Qty), 11, col3)
            Text(grf, bom.Item(n).Uom, 11, col4)
            Text(grf, Typ, 11, col5, True, newline:=True)

#Region "Addtional Instruction Line support"
            'Print instruction(s) for this line item
            If bom.Item(n).instruction <> "" Then
                Dim s() As String = Split(bom.Item(n).instruction, ";")
                For t As Int32 = 0 To UBound(s)
                    Text(grf, s(t), 11, col2, True, newline:=True)
                Next
            End If
#End Region

        Next
    End Sub

    ''' <summary>
    ''' Lists, below the door detail, the TEMP-D- and STKD- glass items of the whole BOM whose names
    ''' end in the digit drPage, each as a heading with an optional total quantity.
    ''' </summary>
    Private Sub printDoor_Glass(grf As XGraphics, bom As qeBOM, drPage As Int32, copy As Int32)

        Dim col1 As Int32 = 15   'Part
        Dim col2 As Int32 = 160   'Description
        Dim col3 As Int32 = 485  'Que 
        Dim col4 As Int32 = 510  'Unit of Measure
        Dim col5 As Int32 = 555  'Setup Section


        Dim Brush As Brush = Drawing.Brushes.Black
        Dim pen As Pen = New Pen(Brush, 2)

        ' A 5-point gap separates the glass list from the door item lines.
        curY = curY + 5
        For i As Integer = 0 To bom.BomItemCount - 1
            ' Only door tempered glass (TEMP-D-) and STKD- items are listed.
            If Left(bom(i).Name, 7) = "TEMP-D-" Or Left(bom(i).Name, 5) = "STKD-" Then
                ' The last character of the name is read as a number, so a name ending in "2"
                ' lists on door page 2.
                If CDbl(Right(bom(i).Name, 1)) = drPage Then
                    Text(grf, $"{bom(i).Name} : ", 13, 15, True)
                    If Len(bom(i).Desc) > 40 Then
                        Text(grf, bom(i).Desc, 11, bold:=True) ' need to  print longer label names in smaller font
                    Else
                        Text(grf, bom(i).Desc, 13, bold:=True)
                    End If
                    If bom(i).Qty > 1 OrElse bom.Qty > 1 And copy = 1 Then
                        'Only show the multiple quantities on the first master copy page.
                        Text(grf, $"{bom(i).Qty * bom.Qty}ea", 13, 550, True)
                    End If
                    ' Each glass heading takes 18 points.
                    curY = curY + 18
                End If
            End If
        Next

    End Sub

    ' *************************
    ' Powdercoat Sheet
    ' *************************
    Public Function CreatePowderSheet(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, route As String) As String
        ' Builds a one-copy powdercoat sheet for the assembly passed in and returns its path, or
        ' "" when it has no items or after an error; a second page is added when the item count
        ' passes ProdLineCount.
        Try
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-Powdercoat Sheet.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Powdercoat Sheet"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#:{po}"
            End With

            ' The powder sheet always has a single copy.
            Dim iUnits As Int32 = 1
            Dim setupPagesPerUnit As Int32 = 1

            'Determine if there are second setup pages for this order
            Dim LineCount As Int32 = bom.ItemCount
            ' The split counts the assembly's items directly, not setup lines, so 40 items give
            ' two pages.
            If LineCount > ProdLineCount Then setupPagesPerUnit += 1

            For i As Int32 = 1 To iUnits
                ' An assembly with no items returns "" before saving.
                If LineCount > 0 Then
                    For t As Int32 = 1 To setupPagesPerUnit
                        PowderFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, t, setupPagesPerUnit, route, i, LineCount)
                    Next
                Else
                    Return ""
                End If
            Next

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Draws one powdercoat page; the "Powder" header shows the powdercoat delivery and return
    ''' dates and no route, and an empty hinge side is passed since powder pages print none.
    ''' </summary>
    Private Sub PowderFormat(grf As XGraphics, s_doc As PdfDocument, ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, page As Int32, pages As Int32, route As String, copy As Int32, LineCount As Int32)
        ' graphics object. We need this re-direct new output.
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc))  ' Create new page
        Dim drawImg As PdfSharp.Drawing.XImage
        drawImg = FromGdiPlusImage(img)
        ' Same image placement as the setup page: 0.43 scale at (380, 15).
        grf.DrawImage(drawImg, 380, 15, drawImg.PixelWidth * 0.43, drawImg.PixelHeight * 0.43)

        'Page Header: Logo, page number, tracing information
        commonHeader(grf, ser, trk, cust, po, job, color, ship, tran, prodDesc, "Powder", "", route)

        'Powder Color identifier
        If PowderCoat(color) Then
            curY = 210
            Text(grf, "POWDER COAT", 13, 230, True, newline:=True)
        End If

        curY = 225
#Region "Add the columnar headers and list bom unique components"
        ' copy 0 makes the column headers print the plain "N unit(s)" label.
        Call printBOM_ColumnHeaders(grf, bom, 0)

        '   If the full setup takes 1 page, line setup detail
        '   If the full setup takes 2 pages, call setup detail lines cordionnately.
        If LineCount <= ProdLineCount Then
            'Setup setail fits on 1 page
            If page = 1 Then Call printBOM_Detail(grf, bom, copy, 0, trk, tran)  'Setup detail line items in the BOM detail - add supers and carded deiles
        Else
            'Detail does not fit on 1 page ... split setup pages
            If page = 1 Then Call printBOM_Detail(grf, bom, copy, 1, trk, tran)  'Setup detail line items in the BOM detail - add supers and carded deiles
            ' Page 2 continues with the items after the first ProdLineCount.
            If page = 2 Then Call printBOM_Detail(grf, bom, copy, 2, trk, tran)  'Setup detail line items in the BOM detail - add supers and carded deiles
        End If


#End Region

        'Page Number
        curY = grf.PageSize.Height - 23
        TextCenter(grf, $"Page:{page} of {pages}", 9, newline:=True)
        If page < pages Then TextCenter(grf, "CONTINUED ON NEXT PAGE", 9, Bold:=True)


        ' Drawn last because it leaves the page transform rotated.
        FinishWatermarkText(grf, color)

    End Sub

    ''' <summary>
    ''' Prints one assembly's heading, its item lines for setupPage through the three-argument
    ''' overload, and its pick barcode; the powder and ripped sheets use it.
    ''' </summary>
    Private Sub printBOM_Detail(grf As XGraphics, bom As qeBOM, copy As Int32, setupPage As Int32, trk As String, tran As String)
        'Setup Page detail lines

        '   Only printing information about Top Level Setup assemblies


#Region "Assembly Detail"
        curY += 8
        Dim ba As qeBOM = bom
        ' The heading goes at the fixed baseline 301, replacing the 8-point step on the line
        ' above.
        curY = 301
        Text(grf, $"{ba.Name} : ", 13, 15, True)
        Dim ty As String
        ' The second page appends " cont'd" to the heading.
        If setupPage = 2 Then
            ty = ba.Desc & " cont'd" 'Label to assembly line second setup page
        Else
            ty = ba.Desc
        End If
        If Len(ty) > 40 Then
            Text(grf, ty, 11, bold:=True) ' need to  print longer label names in smaller font
        Else
            Text(grf, ty, 13, bold:=True)
        End If
        ' Same quantity rule as the other headings; the ripped sheet passes copy 1, so it shows
        ' the total whenever there are several units.
        If ba.Qty > 1 OrElse bom.Qty > 1 And copy = 1 Then
            'Only show the multiple quantities on the first master copy page.
            Text(grf, $"{ba.Qty * bom.Qty}ea", 13, 550, True)
        End If
        curY += 15

#Region "Top Level Detail Line Items"
        ' Called with three arguments, this resolves to the overload below that prints the item
        ' lines.
        printBOM_Detail(grf, bom, setupPage)
#End Region

#Region "Top level assembly pick bar code"
        ' The barcode goes 35 points above the bottom whatever curY the item lines reached.
        curY = grf.PageSize.Height - 35
        Dim nsid As String = dbGetAssemblyNSID(ba.Name)
        Dim ntxt As String = $"NSID {nsid} for Assembly {ba.Name}"
        printSmBarCode(grf, nsid, ntxt, 35)
#End Region
#End Region
    End Sub

    ''' <summary>
    ''' setupPage 1 prints the first ProdLineCount items, 2 prints the rest, and any other value
    ''' prints all items, with no section "X" filter, unlike the setup and door detail.
    ''' </summary>
    Private Sub printBOM_Detail(grf As XGraphics, bom As qeBOM, setupPage As Int32)
        'Part -                 Con qtyfee                                  ite
        Dim col1 As Int32 = 15
        Dim col2 As Int32 = 160
        Dim col3 As Int32 = 485
        Dim col4 As Int32 = 515
        Dim col5 As Int32 = 555

        ' Resets the module indent so each newline returns to x 15.
        indent = 15
        Dim Brush As Brush = Drawing.Brushes.Black
        Dim pen As Pen = New Pen(Brush, 2)
        Dim Typ As String = "O"

        Dim itemStart As Int32 = 0
        Dim itemStop As Int32 = bom.ItemCount - 1
        ' With ProdLineCount 33 and 40 items, page 1 prints items 0 to 32 and page 2 items 33 to
        ' 39.
        If setupPage = 1 Then itemStop = ProdLineCount - 1
        If setupPage = 2 Then itemStart = ProdLineCount

        ' Instruction lines add printed lines beyond the item count used for the split.
        For n As Int32 = itemStart To itemStop
            Text(grf, bom.Item(n).Part, 11, col1)
            Dim sdsc As String = bom.Item(n).Desc
            If Left(sdsc, 1) = "-" Then
                'Breaking up lines that list the masonry almost line the masonry price book
                '   -4-3/4"x17-1/2" end flange, joint filler, short leg
                Dim bp As Int32 = InStr(sdsc & ",", ",")
                Text(grf, Left(sdsc, bp - 1), 11, col2, True)
                Text(grf, $" {Mid(sdsc, bp)}", 11)
            Else
                ' Plain descriptions over 45 characters drop to 9 points.
                If Len(sdsc) > 45 Then
                    Text(grf, sdsc, 9, col2)
                Else
                    Text(grf, sdsc, 11, col2)
                End If

            End If
            Text(grf, CStr(bom.Item(n).Qty), 11, col3)
            Text(grf, bom.Item(n).Uom, 11, col4)
            Text(grf, Typ, 11, col5, True, newline:=True)

#Region "Addtional Instruction Line support"
            'Print instruction(s) for this line item
            If bom.Item(n).instruction <> "" Then
                Dim s() As String = Split(bom.Item(n).instruction, ";")
                For t As Int32 = 0 To UBound(s)
                    Text(grf, s(t), 11, col2, True, newline:=True)
                Next
            End If
#End Region

        Next

    End Sub

    ' *************************
    ' PC Label
    ' *************************
    Public Function CreatePCLabel(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, route As String) As String
        'Print PC label(s) for each PCL asssembly in the BOM
        Try
            ' Makes one 4 by 6 powdercoat label when the BOM name contains "-PCL", and returns ""
            ' otherwise or after an error.
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-PC Labels.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Powdercoat Label"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#:{po}"
            End With

            ' The test is on the top-level BOM name only.
            If bom.Name.Contains("-PCL") Then
                pageN += 1
                ' unit is passed as the copy count, so exactly one label is printed.
                Dim unit As Int32 = 1
                VerticalPCFormat(grf, outputPDF, trk, cust, po, job, color, ship, tran, img, bom, prodDesc, route, bom.Desc, unit)
            End If

            ' No label means no file is saved.
            If outputPDF.PageCount = 0 Then Return ""

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Draws copies 4 by 6 powdercoat labels: description and label header at the top, delivery and
    ''' return dates on the right, the unit image, an optional transfer line, then name, description
    ''' and assembly barcode.
    ''' </summary>
    Private Sub VerticalPCFormat(grf As XGraphics, s_doc As PdfDocument, trk As String, cust As String, po As String, job As String, Color As String, ship As String, tran As String, img As Image, bom As qeBOM, prodDesc As String, route As String, unitDesc As String, copies As Int32)
        '4"x 6"  


        For unit As Int32 = 0 To copies - 1
            ' Each copy gets its own 4 by 6 page (288 by 432 points).
            grf = XGraphics.FromPdfPage(pdfPageSize(s_doc, 4, 6))

            curY = 30
            ' The assembly description prints right-aligned at 9 points at the top, before
            ' LabelHeader redraws the header.
            TextRight(grf, bom.Desc, fSZ._sm, newline:=True)


            'Header Information
            LabelHeader(grf, trk, cust, po, job, Color, ship, tran, route)

            curY = 150
            ' Order field 83 is printed under "Deliver to PC" and field 84 under "Return from PC".
            Dim rDate As String = thisOrder(83)
            Dim pDate As String = thisOrder(84)
            TextRight(grf, "Deliver to PC:", fSZ.med, bold:=True, newline:=True)
            TextRight(grf, rDate, fSZ.med, bold:=True, newline:=True)
            TextRight(grf, "", fSZ.med, bold:=True, newline:=True)
            TextRight(grf, "Return from PC:", fSZ.med, bold:=True, newline:=True)
            TextRight(grf, pDate, fSZ.med, bold:=True, newline:=True)

            'Show the transfer bar bar code 
            If thisOrder(63) <> "01" Then
                ' Any field 63 value other than "01" adds a transfer line with that value,
                ' followed by the calculateDaysBefore result for 2 days before the field 84 date.
                Dim trst As String = thisOrder(63)
                TextRight(grf, "", fSZ.med, bold:=True, newline:=True)

                TextRight(grf, $"Transfer > {trst} by", fSZ.med, bold:=True, newline:=True)
                TextRight(grf, calculateDaysBefore(2, pDate, ""), fSZ.med, bold:=True, newline:=True)

            End If

            ' The image goes at (10, 130) at 0.35 scale, on the left half beside the right-aligned
            ' dates.
            curX = 10
            curY = 130
            '4" x 3.5" Vertiacl Image placement.  Could be rotated
            drawPic(grf, img, curX, curY, 0.35)
            '2.45 is apprx 170px - height of glass labels
            curY = 314

            ' Name and description print from baseline 314; descriptions of 45 or more characters
            ' use 9 points.
            Text(grf, bom.Name, 11, bold:=True, newline:=True)
            If Len(bom.Desc) < 45 Then
                Text(grf, bom.Desc, 11, bold:=True, newline:=True)
            Else
                Text(grf, bom.Desc, 9, bold:=True, newline:=True)
            End If

            'Assembly Name 
            Dim nsid As String = dbGetAssemblyNSID(bom.Name)
            Dim ntxt As String = $"NSID {nsid} for {bom.Name}"
            ' The assembly barcode starts at x 35 directly below the description.
            printSmBarCode(grf, nsid, ntxt, 35)
        Next
    End Sub

    ' *************************
    ' Ripped Sheet
    ' *************************
    Public Function CreateRippedSheet(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, route As String) As String
        ' Builds a single-copy sheet of the unit's ripped parts and returns its path, or "" when
        ' the ripped assembly has no items or on error.
        Try
            ' Loads the order for the Ripped header and adds one or two pages, split at
            ' ProdLineCount items.
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-Ripped Sheet.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Ripped Sheet"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#:{po}"
            End With

            Dim LineCount As Int32 = bom.ItemCount
            ' An assembly with no items returns "" before any page is added.
            If LineCount = 0 Then Return ""
            Dim pages As Int32 = 1
            ' More items than ProdLineCount give a second page.
            If LineCount > ProdLineCount Then pages += 1
            For t As Int32 = 1 To pages
                RippedFormat(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, img, bom, prodDesc, t, pages, route, LineCount)
            Next

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Draws one ripped-parts page: image, header with the rip due date, column headers, this
    ''' page's item lines, footer and watermark.
    ''' </summary>
    Private Sub RippedFormat(grf As XGraphics, s_doc As PdfDocument, ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, page As Int32, pages As Int32, route As String, LineCount As Int32)
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc))  ' Create new page
        Dim drawImg As XImage = FromGdiPlusImage(img)
        grf.DrawImage(drawImg, 380, 15, drawImg.PixelWidth * 0.43, drawImg.PixelHeight * 0.43)

        ' The "Ripped" header prints the rip due date in place of the other date lines.
        commonHeader(grf, ser, trk, cust, po, job, color, ship, tran, prodDesc, "Ripped", "", route)

        curY = 225
        Call printBOM_ColumnHeaders(grf, bom, 0)
        ' When every item fits, page 1 lists them all with setupPage 0.
        If LineCount <= ProdLineCount Then
            If page = 1 Then Call printBOM_Detail(grf, bom, 1, 0, trk, tran)
        Else
            ' Otherwise the page number is passed as setupPage, so page 1 lists the first
            ' ProdLineCount items and page 2 the rest; copy 1 makes the heading show the total
            ' when there are several units.
            Call printBOM_Detail(grf, bom, 1, page, trk, tran)
        End If

        'Page Number
        curY = grf.PageSize.Height - 23
        TextCenter(grf, $"Page:{page} of {pages}", 9, newline:=True)
        If page < pages Then TextCenter(grf, "CONTINUED ON NEXT PAGE", 9, Bold:=True)

        FinishWatermarkText(grf, color)
    End Sub

    ' *************************
    ' Rip Label
    ' *************************
    Public Function CreateRipLabel(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, route As String) As String
        ' One 4 x 6 label for the unit's ripped assembly; "" when it has no items or on error.
        Try
            ' The order record supplies field 19 for the rip due date and field 8 for the date
            ' AddLogo prints.
            thisOrder = dbConfig(ser)
            Dim fName As String = $"{tmpPath}{ser}-Rip Label.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Rip Label"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#:{po}"
            End With

            ' An assembly with no items returns "" and no file is written.
            If bom.ItemCount = 0 Then Return ""
            ' The label is one 4 by 6 page.
            Dim grf As XGraphics = XGraphics.FromPdfPage(pdfPageSize(outputPDF, 4, 6))

            curY = 30
            TextRight(grf, bom.Desc, fSZ._sm, newline:=True)
            LabelHeader(grf, trk, cust, po, job, color, ship, tran, route)

            curY = 150
            TextRight(grf, "Rip Due:", fSZ.med, bold:=True, newline:=True)
            ' The due date is calculateDaysBefore with 2 days and order field 19, formatted
            ' M/d/yy.
            TextRight(grf, calculateDaysBefore(2, thisOrder(19), "M/d/yy"), fSZ.med, bold:=True, newline:=True)

            curX = 10
            curY = 130
            ' The unit image goes at the same place and scale as on the other vertical labels.
            drawPic(grf, img, curX, curY, 0.35)

            curY = 314
            Text(grf, bom.Name, 11, bold:=True, newline:=True)
            Text(grf, bom.Desc, 11, bold:=True, newline:=True)
            Dim nsid As String = dbGetAssemblyNSID(bom.Name)
            printSmBarCode(grf, nsid, $"NSID {nsid} for {bom.Name}", 35)

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ' *************************
    ' Glass Sheet
    ' *************************
    Public Function CreateGlassSheet_M(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, project As String, hngSide As String, route As String) As String
        ' Builds one glass page per T item and returns its path, or "" when the BOM has no T items
        ' or after an error.
        Try
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-Glass Sheet.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Glass Sheet"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#:{po}"
            End With

            'Check if there is a glass item
            Dim g As Int32 = 0
            ' Resets the module page counter for this document.
            pageN = 0
            For i As Int32 = 0 To bom.BomItemCount - 1
                If Left(bom(i).Name, 1) = "T" Then g += 1
            Next
            ' No T item means no glass sheet and no file.
            If g = 0 Then Return ""

            GlassSheetFormat_M(grf, outputPDF, ser, trk, cust, po, job, ship, tran, color, bom, prodDesc, project, hngSide, route)

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Draws one full page per top-level T item: header, page number, glass description and tag on
    ''' the right, handling symbol, glass image or user graphic with cut marks, quantity, a large
    ''' DOOR, PANEL or USER PANEL label, and two copies of the assembly barcode, one of them
    ''' sideways.
    ''' </summary>
    Private Sub GlassSheetFormat_M(grf As XGraphics, s_doc As PdfDocument, ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, bom As qeBOM, prodDesc As String, project As String, hngSide As String, route As String)
        ' graphics object. We need this re-direct new output.
        Dim tgn As Int32 = 0
        ' tgn is the total number of T items and t the running page number, so the third of five T
        ' items shows "Page:3 of 5".
        Dim t As Int32 = 0
        For i As Int32 = 0 To bom.BomItemCount - 1
            If Left(bom(i).Name, 1) = "T" Then tgn += 1
        Next

        ' Items that are not T items get no page.
        For i As Int32 = 0 To bom.BomItemCount - 1
            If Left(bom(i).Name, 1) = "T" Then
                t += 1
                ' Each glass page uses the standard 8.125 by 10.625 inch size.
                grf = XGraphics.FromPdfPage(pdfPageSize(s_doc, 8.125, 10.625))

                Dim lbl As String = "Glass"
                ' The door-glass label applies only when the order also has a door-1 assembly and
                ' the glass name contains "-D-".
                If HasDoorAssy1(bom) And InStr(bom(i).Name, "-D-") > 0 Then lbl = "GlassD"

                'Glass Color for door 1    glass Door Color  HasDoor2
                commonHeader(grf, ser, trk, cust, po, job, color, ship, tran, prodDesc, lbl, hngSide, route)

                'Page Number
                curY = grf.PageSize.Height - 23
                TextCenter(grf, $"Page:{t} of {tgn}", 9, newline:=True)

                'Remake column and BOM header detail
                curY = 35
                ' The part of the description before "Tag:" prints as the top-right heading;
                ' without "Tag:" the whole description prints.
                Dim ri() As String = Split(bom(i).Desc, "Tag:")
                TextRight(grf, ri(0), fSZ.med, bold:=True, newline:=True)

                ' Remake and tag lines start at baseline 150, below the header dates.
                curY = 150
                If thisOrder(67) <> "" Then TextRight(grf, $"Remake: {thisOrder(67)}", fSZ.med, 15, True, newline:=True)

                If InStr(bom(i).Desc, "Tag:") > 0 Then
                    ' The tag text starts 5 characters after the start of "Tag:", which skips the
                    ' marker and one space: "Clear 1/4 Tag: A3" gives "A3".
                    Dim gTag As String = Mid$(bom(i).Desc, InStr(bom(i).Desc, "Tag:") + 5)
                    TextRight(grf, $"Tag : {gTag}", fSZ.med, 15, True, newline:=True)
                End If

                '----- Glass Handling
                If InStr(bom(i).Desc, "NORREVO") > 0 Then
                    ' A description containing NORREVO draws the NORREVO resource at x 500 and the
                    ' word at 28 points below it.
                    curX = 500
                    drawPic(grf, My.Resources.NORREVO, curX, curY, 0.5)
                    curY += 28
                    Text(grf, "NORREVO", 28, 535, True)
                End If
                '----- End of Glass Handling

                'Glass image -- Read from the glass table based on Transformer Number
                Dim irg As String = Mid(bom(i).Name, InStrRev(bom(i).Name, "-") + 1)
                '----------------------------------------------------------------------
                'Ingredients with a "_" denote the same peice of glass uses for both sheets
                '   t26-p-1_1  Each pice of this are one of two pieces and is identified as such

                Dim ti() As String = Split(irg, "_")
                ' The image key is the text after the last "-" up to any "_": "T26-P-1_1" gives
                ' "1", so both pieces of a shared lite read the same stored image.
                Dim tg = ti(0)

                'Read glass image from the database
                If InStr(bom(i).Name, "-U-") > 0 Then
                    'Read a user graphic
                    curX = 55
                    curY = 225
                    ' User graphics ("-U-" names) come from dbGlsRead and are scaled to 400 points
                    ' tall.
                    Dim tmpImage As Image = dbGlsRead(ser, tg)
                    Dim ih As Single = tmpImage.Height
                    ' An 800-pixel-tall graphic gets scale 0.5, giving 400 points.
                    Dim gSize As Single = 400 / ih
                    drawPic(grf, tmpImage, curX, curY, gSize)
                Else
                    'Read the precalculated place ment for the glass image and rotated cut marks
                    curX = 125
                    curY = 225
                    Dim tmpImage As Image = dbGlsRead(ser, tg)
                    ' Images wider than 400 pixels move left by the extra width at drawing scale:
                    ' 500 pixels gives curX = 125 - 100 × 0.65 = 60.
                    If tmpImage.Width > 400 Then
                        curX = curX - (tmpImage.Width - 400) * 0.65
                    End If
                    drawPic(grf, tmpImage, curX, curY, 0.65)

                    ' The cut-mark strip from dbCutRead is drawn as stacked vertical tiles at x
                    ' 435, to the right of the glass image.
                    curX = 435
                    curY = 225
                    drawPicVert(grf, dbCutRead(ser, tg), curX, curY, 0.6)
                End If

                'Extra Glass Quantity
                If bom(i).Qty > 1 Or bom.Qty > 1 Then
                    ' The total quantity (item Qty times units) prints at 18 points when either is
                    ' above 1, for example "4 ea." for 2 per unit over 2 units.
                    curY = 300
                    Text(grf, $"{bom(i).Qty * bom.Qty} ea.", 18, 35, True, newline:=True)
                End If

                'Glass ID Label
                curY = 660
                ' The glass name and a 28-point type word are centred at x 260, at baseline 660.
                TextCenter(grf, bom(i).Name, 13, True, newline:=True, midPt:=260)
                curY = curY + 10
                If InStr(bom(i).Name, "-D-") > 0 Then TextCenter(grf, "DOOR", 28, True, midPt:=260)
                If InStr(bom(i).Name, "-P-") > 0 Then TextCenter(grf, "PANEL", 28, True, midPt:=260)
                If InStr(bom(i).Name, "-U-") > 0 Then TextCenter(grf, "USER PANEL", 28, True, midPt:=260)


#Region "Assembly NSID"
                'Assembly NSID full width at the bottom of the sheet
                curY = grf.PageSize.Height - 35
                ' The horizontal barcode sits 35 points above the bottom at x 35.
                Dim myNSID As String = dbGetAssemblyNSID(bom(i).Name)
                Dim mytxt As String = $"NSID {myNSID} for Assembly {bom(i).Name}"
                printGlassCode(grf, myNSID, mytxt, 35, "H", 200, 13)

                'Assembly NSID Vertical at the location of the paper fold
                curX = grf.PageSize.Width - 35
                ' The sideways copy is drawn at x page width minus 35, at three quarters of the
                ' page height; printGlassCode leaves the page rotated after it, so it is the last
                ' drawing on the page.
                curY = grf.PageSize.Height * 3 / 4
                printGlassCode(grf, myNSID, mytxt, curX, "V", 200, 13)
#End Region


            End If

        Next

    End Sub

    ' *************************
    ' Unit Label Sheet
    ' *************************
    Public Function CreateUnitLabels(ser As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, route As String, Optional SetupOnly As Boolean = False, Optional DoorOnly As Boolean = False) As String
        ' Makes the 4 by 6 unit labels for each top-level assembly except TEMP and STKD glass:
        ' vertical labels for setups and some doors, horizontal labels for doors, filtered by
        ' SetupOnly or DoorOnly; returns "" when no label was drawn or after an error.
        Try
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-Unit Labels.pdf"
            If SetupOnly Then fName = $"{tmpPath}{ser}-Setup Labels.pdf"
            If DoorOnly Then fName = $"{tmpPath}{ser}-Door Labels.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Unit Labels"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#:{po}"
            End With

            'Assemblies
            For i As Int32 = 0 To bom.BomItemCount - 1
                ' Glass items are labelled separately by CreateUnitGlassLabels_M.
                If Left(bom(i).Name, 4) = "TEMP" Or Left(bom(i).Name, 4) = "STKD" Then Continue For
                pageN += 1
                Dim setupQty As Int32 = 0
                Dim doorQty As Int32 = 0
                ' Setups get two vertical labels per unit and door assemblies two horizontal ones:
                ' 3 units give 6 labels.
                If isSetup(bom(i).Name) Then setupQty = 2 * bom.Qty
                If isDoorAssy(bom(i).Name) Then doorQty = 2 * bom.Qty
                ' isPacificDoor items get one vertical label per unit; it replaces any setup count
                ' set above.
                If isPacificDoor(bom(i).Name) Then setupQty = 1 * bom.Qty

                'Special handling for the extra door of Gulf products
                '   Typically doors have one GS2 and two GS3 part numbers.  GS2 goes in box and GS3's are delivered with the setup
                '   For Gulf products there is no GS2 and GS3 is to be placed in the box
                'Look for door GS1 or GS3 assembly
                '   If found then print one vertical label per unit and no door labels

                If InStr(prodDesc, "Gulf") > 0 Then
                    ' For prodDesc values matched on the line above, a GS1 or GS3 door gets one
                    ' vertical label per unit and no horizontal labels.
                    If isDoorAssy(bom(i).Name) Then
                        If InStr(bom(i).Name, "GS1") > 0 Or InStr(bom(i).Name, "GS3") > 0 Then
                            setupQty = 1 * bom.Qty
                            doorQty = 0
                        End If
                    End If

                End If
                ' With neither filter VerticalFormat is called for every assembly, but the copy
                ' count is 0 for anything but setups and the doors above, so nothing is drawn for
                ' them.
                If Not SetupOnly And Not DoorOnly Then
                    VerticalFormat(grf, outputPDF, trk, cust, po, job, color, ship, tran, img, bom(i), prodDesc, route, bom.Desc, setupQty)
                ElseIf SetupOnly And isSetup(bom(i).Name) Then
                    VerticalFormat(grf, outputPDF, trk, cust, po, job, color, ship, tran, img, bom(i), prodDesc, route, bom.Desc, setupQty)
                ElseIf DoorOnly And isDoorAssy(bom(i).Name) And (InStr(bom(i).Name, "GS1") > 0 Or InStr(bom(i).Name, "GS3") > 0) Then
                    VerticalFormat(grf, outputPDF, trk, cust, po, job, color, ship, tran, img, bom(i), prodDesc, route, bom.Desc, setupQty)
                ElseIf DoorOnly And isPacificDoor(bom(i).Name) Then
                    VerticalFormat(grf, outputPDF, trk, cust, po, job, color, ship, tran, img, bom(i), prodDesc, route, bom.Desc, setupQty)
                End If

                ' Horizontal labels print in full mode or in DoorOnly mode, and only for a
                ' positive doorQty.
                If Not SetupOnly And Not DoorOnly Then
                    HorizontalFormat(grf, outputPDF, trk, cust, po, job, color, ship, tran, img, bom(i), prodDesc, route, bom.Desc, doorQty)
                ElseIf DoorOnly And doorQty > 0 Then
                    HorizontalFormat(grf, outputPDF, trk, cust, po, job, color, ship, tran, img, bom(i), prodDesc, route, bom.Desc, doorQty)
                End If

            Next

            'Glass
            'See the CreateUnitGlassLabels_M routine

            If outputPDF.PageCount = 0 Then Return ""

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Draws copies vertical 4 by 6 labels for one assembly: description, label header, "(Setup)"
    ''' marker, unit summary, then either the VAR component list or the unit image, the parent BOM's
    ''' name and description in 6 points, the assembly name and description, and the assembly
    ''' barcode.
    ''' </summary>
    Private Sub VerticalFormat(grf As XGraphics, s_doc As PdfDocument, trk As String, cust As String, po As String, job As String, Color As String, ship As String, tran As String, img As Image, bom As qeBOM, prodDesc As String, route As String, unitDesc As String, copies As Int32)
        '4"x 6"  


        For unit As Int32 = 0 To copies - 1
            ' Each copy is its own 4 by 6 page; 0 copies draws nothing.
            grf = XGraphics.FromPdfPage(pdfPageSize(s_doc, 4, 6))

            curY = 30
            TextRight(grf, bom.Desc, fSZ._sm, newline:=True)


            'Header Information
            LabelHeader(grf, trk, cust, po, job, Color, ship, tran, route)

            ' "(Setup)" goes at baseline 190 without a newline, so the summary below is placed by
            ' its own curY.
            curY = 190
            'Print (Setup) on all assemblies that are Setups
            If isSetup(bom.Name) Then TextRight(grf, "(Setup)   ", fSZ.lrg, bold:=True)
            ' The summary of this one assembly prints right-aligned from baseline 100.
            curY = 100

            ' unitSummary sees only this assembly and its own items and Qty.
            TextRight(grf, unitSummary(bom), fSZ._sm, bold:=True, newline:=True)

            '     Image, BOM detail, or vender bill
            If _Left(bom.Name, 3) = "VAR" Then
                'On larger carded or super structure items
                '   Print assembly Bom components in placement of image (floating left margin)


                curY = 130
                ' VAR assemblies list their components at 6 points in place of the image, leaving
                ' out "M-SUB" parts and printing the description for "CS".
                For t As Int32 = 0 To bom.ItemCount - 1
                    If _Left(bom.Item(t).Part, 5) <> "M-SUB" Then
                        Text(grf, CStr(bom.Item(t).Qty), 6, 15)
                        Text(grf, bom.Item(t).Uom & " : ", 6, 40)
                        If bom.Item(t).Part = "CS" Then
                            Text(grf, bom.Item(t).Desc, 6, 60, newline:=True)
                        Else
                            Text(grf, bom.Item(t).Part, 6, 60, newline:=True)
                        End If
                    End If
                Next

            Else
                ' The unit image goes at the left edge at 0.35 scale.
                curX = 0
                curY = 130
                '4" x 3.5" Vertical Image placement.  Could be rotated
                drawPic(grf, img, curX, curY, 0.35)
            End If

            '2.45 is apprx 170px - height of glass labels
            curY = 300
            ' The parent BOM's name and ":"-separated description pieces print at 6 points from
            ' baseline 300, under the image.
            Text(grf, bom.Name, 6, 5, True, newline:=True)
            ' unitDesc is the top-level BOM description passed in by CreateUnitLabels.
            Dim stmp() As String = Split(unitDesc, ":")
            For i As Int32 = 0 To stmp.Length - 1
                Text(grf, stmp(i).Trim, 6, 5, True, newline:=True)
            Next

            curY += 11

            ' Assembly descriptions of 45 characters or more drop to 9 points.
            Text(grf, bom.Name, 11, bold:=True, newline:=True)
            If Len(bom.Desc) < 45 Then
                Text(grf, bom.Desc, 11, bold:=True, newline:=True)
            Else
                Text(grf, bom.Desc, 9, bold:=True, newline:=True)
            End If

            'Assembly Name 
            Dim nsid As String = dbGetAssemblyNSID(bom.Name)
            Dim ntxt As String = $"NSID {nsid} for {bom.Name}"
            printSmBarCode(grf, nsid, ntxt, 35)
        Next
    End Sub

    ''' <summary>
    ''' Draws the top-left header of a 4 by 6 label (tracking ID, customer, PO with route on the
    ''' right, job with colour on the right, optional transfer date, arrival date) and ends with
    ''' AddLogo. AddLogo leaves curY at the bottom of the page, so callers set curY again after this
    ''' call.
    ''' </summary>
    Private Sub LabelHeader(grf As XGraphics, trk As String, cust As String, po As String, job As String, color As String, ship As String, tran As String, route As String)

        curY = 20
        ' The 18-point tracking ID sits at baseline 20; the caption below is set to 30 so the ID's
        ' height does not push it down.
        Text(grf, trk, 18, bold:=True, newline:=True)
        curY = 30
        Text(grf, "Tracking ID", 9, bold:=True, newline:=True)
        curY += 11
        Text(grf, "Customer : ", 9, newline:=False)
        Text(grf, cust, 9, newline:=True)
        Text(grf, "Cust PO# : ", 9)
        Text(grf, po, 9)
        ' The route prints right-aligned on the same baseline as the PO, and its newline moves to
        ' the next line.
        TextRight(grf, route, fSZ._sm, newline:=True)
        Text(grf, "Job/Lot# : ", 9)
        Text(grf, job, 9, newline:=True)
        TextRight(grf, color, fSZ._sm, 15, True, newline:=True)


        ' The transfer line comes from order field 27 and appears only when tran is "Y".
        If tran = "Y" Then
            Text(grf, "Transfer Delivery Date : ", 9, bold:=True)
            Text(grf, CDate_(thisOrder(27), "M/d/yy"), 9, bold:=True, newline:=True) '27 = transfer date
        End If
        Text(grf, "Customer Arrival Date : ", 9, bold:=True)
        Text(grf, ship, 9, bold:=True, newline:=True)

        'PRINEMEX Logo
        AddLogo(grf, 0.035)

    End Sub

    ''' <summary>
    ''' Draws copies 4 by 6 door labels: the rotated unit information block in the top half, a
    ''' middle band with customer, tracking ID, arrival date, PO, a sideways route and the barcode,
    ''' and a second copy of the rotated block in the lower half.
    ''' </summary>
    Private Sub HorizontalFormat(grf As XGraphics, s_doc As PdfDocument, trk As String, cust As String, po As String, job As String, Color As String, ship As String, tran As String, img As Image, bom As qeBOM, prodDesc As String, route As String, unitDesc As String, copies As Int32)
        '4"x 6"
        For i As Int32 = 0 To copies - 1
            ' Each copy is its own 288 by 432 point page.
            grf = XGraphics.FromPdfPage(pdfPageSize(s_doc, 4, 6))

            ' The top rotated block starts at (5, 10).
            curX = 5
            curY = 10
            ' New orientation - then image first - qty over image
            SidewaysLabelGlassInfo(grf, ship, tran, Color, img, bom, po, job, curX, curY)

            Dim Brush As Brush = Drawing.Brushes.Black
            Dim pen As Pen = New Pen(Brush, 1)

            ' The upper rule is at 432 / 2 - 41.4 - 10 = 164.6 points, above the middle band.
            curY = grf.PageSize.Height / 2 - 41.4 - 10
            grf.DrawLine(FromGdiPlusPen(pen), 0, curY, grf.PageSize.Width, curY)

            ' Customer names longer than 33 characters print at 11 points instead of 13.
            curY = 180

            If Len(cust) > 33 Then
                TextCenter(grf, cust, 11, newline:=True)
            Else
                TextCenter(grf, cust, 13, newline:=True)
            End If

            curY = 195
            TextCenter(grf, $"TID: {trk}", 13, True, newline:=True)

            Text(grf, $"ETA: {ship}", 13, 5)
            TextRight(grf, $"PO: {po}", fSZ.lrg, 20)

            ' The route callout goes 25 points from the right edge, starting at the upper rule.
            curX = grf.PageSize.Width - 25
            curY = grf.PageSize.Height / 2 - 41.4 - 10
            drawSidewaysRouteCallout(grf, route, curX, curY)

            'Assembly NSID approx 1.25" from bottom of label
            'Assembly Name 
            curY = 215
            ' The barcode sits at baseline 215 in the middle band, starting at x 35.
            Dim nsid As String = dbGetAssemblyNSID(bom.Name)
            Dim ntxt As String = $"NSID {nsid} for {bom.Name}"
            printSmBarCode(grf, nsid, ntxt, 35)

            ' The lower rule is at 432 / 2 + 41.4 - 10 = 247.4 points.
            curY = grf.PageSize.Height / 2 + 41.4 - 10
            grf.DrawLine(FromGdiPlusPen(pen), 0, curY, grf.PageSize.Width, curY)

            curX = 5
            ' The second rotated block starts 15 points below the lower rule, at 262.4.
            curY = grf.PageSize.Height / 2 + 41.4 - 10 + 15
            SidewaysLabelGlassInfo(grf, ship, tran, Color, img, bom, po, job, curX, curY)

            AddLogo(grf, 0.035)

        Next

    End Sub

    ''' <summary>
    ''' Draws the label's dates, unit image, summary, PO, job, name, description pieces and colour
    ''' onto a large bitmap, rotates it a quarter turn and places it at (curX, curY) at a quarter of
    ''' its pixel size. These curX and curY are parameters, while textSW still reads the module
    ''' curX.
    ''' </summary>
    Private Sub SidewaysLabelGlassInfo(grf As XGraphics, ship As String, tran As String, color As String, img As Image, bom As qeBOM, po As String, Job As String, curX As Int32, curY As Int32)
        '4"x 6"
        ' For sideways: SCALE Unit Info: this should be one printed page: 8px = 0.05" & 24px is .1666"
        Dim scl As Int32 = 4
        ' With scl 4 the bitmap is 6 × 32 × 3 = 576 pixels wide and 372 × 3 = 1116 high; after
        ' rotation it is drawn 1116 / 4 = 279 points wide and 576 / 4 = 144 high.
        Dim bmpW As Int32 = 6 * 32 * (scl - 1)
        Dim bmpH As Int32 = 372 * (scl - 1)
        Dim bmpX As Bitmap = New Bitmap(bmpW, bmpH)
        Dim grfx As Graphics = Graphics.FromImage(bmpX)

        ' Font sizes are scaled by the same factor of 3: 18, 24 and 27 points on the bitmap.
        Dim f1 As Int32 = 6 * (scl - 1)
        Dim f2 As Int32 = 8 * (scl - 1)
        Dim f3 As Int32 = 9 * (scl - 1)


        ' The bitmap cursor starts at its top for each block.
        textCurY = 0
        'Transfer Status
        If tran = "Y" Then
            textSWCentered(grfx, $"Transfer Delivery Date: {CDate_(thisOrder(27), "M/d/yy")}", f3, bmpW)   '27=Transfer Date
        Else
            textSWCentered(grfx, " ", f3, bmpW)
        End If
        textSWCentered(grfx, $"Cust. Arrival Date: {ship}", f3, bmpW)


        '  Place holder for image   110 x 1.5" = only when img is vertical
        Dim _imgScale As Double = 1.1
        ' The unit image is drawn at 1.1 times its size with its corner at (40, 135) on the
        ' bitmap.
        grfx.DrawImage(img, 40, 135, CInt(img.Width * _imgScale), CInt(img.Height * _imgScale))

        'apx at 6.75" /.1666 = 41 lines
        textCurY = 215 * (scl - 1)
        ' The text below the image starts at bitmap row 215 × 3 = 645.
        textSWCentered(grfx, unitSummary(bom), f2, bmpW)
        textSWCentered(grfx, $"PO : {po}", f1, bmpW)
        textSWCentered(grfx, $"Job : {Job}", f1, bmpW)
        textSWRight(grfx, " ", 15, bmpW)
        textSW(grfx, bom.Name, f2)
        ' Each comma-separated part of the description gets its own line.
        Dim _itmDesc() As String = Split(bom.Desc, ",")
        For i As Int32 = 0 To _itmDesc.Length - 1
            textSW(grfx, _itmDesc(i).Trim, f1)
        Next
        textSWRight(grfx, " ", 15, bmpW)
        textSWCentered(grfx, color, f3, bmpW)

        ' The quarter turn swaps width and height, which is why the page size uses bmpH for width
        ' and bmpW for height.
        bmpX.RotateFlip(RotateFlipType.Rotate90FlipNone)
        Dim _pdfImage As PdfSharp.Drawing.XImage = FromGdiPlusImage(bmpX)
        ' Dividing by scl brings the oversized bitmap back to label size.
        grf.DrawImage(_pdfImage, curX, curY, bmpH / scl, bmpW / scl)

    End Sub

    ''' <summary>
    ''' Draws the route as large centred text on a 330 by 75 pixel bitmap, rotates it a quarter turn
    ''' and places it at (curX, curY) at a quarter size, 18.75 points wide by 82.5 tall.
    ''' </summary>
    Private Sub drawSidewaysRouteCallout(grf As XGraphics, route As String, curX As Int32, curY As Int32)

        Dim scale As Int32 = 4
        Dim bmpW As Int32 = 330
        Dim bmpH As Int32 = 75
        Dim bmp As Image = New Bitmap(bmpW, bmpH)
        Dim grfx As Graphics = Graphics.FromImage(bmp)

        textCurY = 0
        Dim szFnt As Int32 = 28
        ' Routes over 10 characters drop from 28 to 23 so they fit the 330-pixel width.
        If Len(route) > 10 Then szFnt = 23
        textSWCentered(grfx, route, szFnt, bmpW)

        ' After rotation the text reads along the label's long edge.
        bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
        Dim _pdfImage As XImage = FromGdiPlusImage(bmp)
        grf.DrawImage(_pdfImage, curX, curY, bmpH / scale, bmpW / scale)

    End Sub

    ' *************************
    ' Quote Sheet Print Routine
    ' *************************
    Public Function CreateQuoteSheet(ser As String, cust As String, po As String, job As String, color As String, img As Image, bom As qeBOM, prodDesc As String, custID As String, myQuoteData As String(), QuotePrice As String, addNote As String) As String
        ' Builds the one-page quote sheet and, when the order belongs to a project, appends the
        ' disclaimer PDF from the Resources folder under the current directory; returns the final
        ' path, or "" after an error.
        Try
            thisOrder = dbConfig(ser)

            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{ser}-Quote Sheet.pdf"
            ' Entry 0 of the project record is the project id, empty when the order has none.
            Dim d() = dbProject(ser)
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Quote Sheet"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} PO#: {po}"
            End With

            'Make a combined PDF with a copy of the Quote Disclaimer
            QuoteSheetFormat(grf, outputPDF, ser, cust, po, job, color, img, bom, prodDesc, custID, myQuoteData, QuotePrice, addNote, d(0))

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing

            ' Only project quotes get the appended disclaimer page.
            If d(0) <> "" Then
                ' Both names end in ";;", as combinePdfs requires for every file in its list.
                Dim summaryName = fName & ";;"
                summaryName &= Path.Combine(Directory.GetCurrentDirectory(), "Resources\Quote Disclaimer.pdf") & ";;"
                ' With an empty collection name combinePdfs writes tmpPath & "<ser>-Quote
                ' Sheet.pdf", the same name as fName.
                fName = combinePdfs(summaryName, $"{ser}-Quote Sheet", "")
            End If
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    Private Sub QuoteSheetFormat(grf As XGraphics, s_doc As PdfDocument, ser As String, cust As String, po As String, job As String, color As String, img As Image, bom As qeBOM, prodDesc As String, custID As String, myQuoteData As String(), QuotePrice As String, addNote As String, projectID As String)

        ' The quote sheet is one standard-size page.
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc))  ' Create new page
        'Logo
        AddLogo(grf)
        'Use curY for sizing (Grap start with curY when set-up in printBOM_Descriptions routine

        indent = 25
        ' The module indent of 25 also becomes the newline margin for any later document.
        curX = indent
        '-----------------------------------------------------------------------------------------------
        curY = 30
        Text(grf, "Customer : ", 13)
        Text(grf, cust, 13, newline:=True)
        Text(grf, "Customer Acct # : ", 13)
        Text(grf, custID, 13, newline:=True)
        Text(grf, "Quote# : ", 13)
        Text(grf, ser, 13, newline:=True)
        Text(grf, "Job/Lot# : ", 13)
        Text(grf, job, 13, newline:=True)
        Text(grf, "Date : ", 13)
        ' Today is converted to text with the current culture's short date format.
        Text(grf, Today, 13, newline:=True)
        Text(grf, $"Quote is valid for {quoteValidDays} days", 11, newline:=True)

        'Show unit count and color
        curY = 150
        If bom.Qty > 1 Then
            Text(grf, $"{bom.Qty} units", 13, bold:=True)
        End If
        'color Callout

        TextCenter(grf, color, 13, True, newline:=True)

        ' The right-hand column starts again at the top, next to the customer block.
        curY = 30
        ' Project quotes fill the right column with the project's name, lines, each-price,
        ' delivery count and destination, and show the project's price in place of QuotePrice.
        If projectID <> "" Then 'print project information replacing arrival info
            ' The project record is read again here, by position.
            Dim chk() As Object = dbProject(ser)
            TextRight(grf, $"Project Quote: {chk(0)}", fSZ.lrg, bold:=True, uline:=True, newline:=True)
            TextRight(grf, chk(2), fSZ.med, newline:=True)
            TextRight(grf, chk(28), fSZ.med, newline:=True)
            curY += 11
            TextRight(grf, chk(6) & " each", fSZ.med, bold:=True, newline:=True)
            TextRight(grf, $"Deliveries: {chk(12)}", fSZ.med, newline:=True)
            TextRight(grf, $"Deliver To {chk(11)}", fSZ.med, newline:=True)

            ' Only jobsite delivery adds the site name, address and delivery charge lines.
            If chk(11) = "Jobsite" Then
                TextRight(grf, chk(29), fSZ._sm, newline:=True)
                Dim _add As String = $"{chk(30)}, {chk(31)}. {chk(32)}"

                TextRight(grf, $"{_add.Trim}", fSZ.med, newline:=True)
                TextRight(grf, $"Delivery Charge : {chk(34)}", fSZ.med, newline:=True)

            End If

            curY = 330
            Dim cms() As String = Split(chk(13), ";;")
            ' The "Comment :" heading appears only when field 13 holds more than one ";;" piece,
            ' while every piece is printed.
            If cms.Length > 1 Then Text(grf, "Comment :", 11, 310, True, newline:=True)
            For i As Int32 = 0 To UBound(cms)
                Text(grf, cms(i), 11, 310, newline:=True)
            Next
            ' QuotePrice is passed by value, so this replacement affects only the price printed
            ' below.
            QuotePrice = $"{chk(10)} ea."

        End If


#Region "Place Image unscaled"
        Dim drawImg As PdfSharp.Drawing.XImage
        drawImg = FromGdiPlusImage(img)
        ' The unit image goes at (15, 155) at 0.65 scale, below the customer block.
        grf.DrawImage(drawImg, 15, 155, drawImg.PixelWidth * 0.65, drawImg.PixelHeight * 0.65)
#End Region

        'BOM Descriptions
        printQuoteSheet_Descriptions(grf, bom, ser, color, prodDesc, myQuoteData, QuotePrice, addNote, projectID, bom.Discount)


    End Sub

    ''' <summary>
    ''' Prints the quote-number and description table from baseline 470, the quote lines in
    ''' myQuoteData, any additional notes, the centred price block and a disclaimer that differs for
    ''' project quotes.
    ''' </summary>
    Private Sub printQuoteSheet_Descriptions(grf As XGraphics, bom As qeBOM, ser As String, color As String, prodDesc As String, myQuoteData As String(), QuotePrice As String, addNote As String, projectID As String, discount As Single)
        Dim col1 As Int32 = 25
        Dim col2 As Int32 = 150
        'Column headers
        Dim Brush As Brush = Drawing.Brushes.Black
        Dim pen As Pen = New Pen(Brush, 2)
        curY = 470
        Text(grf, "Quote #", 13, col1, True)
        Text(grf, "Description", 13, col2, True, newline:=True)
        ' The rule goes 10 points above the current curY, under the header line.
        grf.DrawLine(FromGdiPlusPen(pen), 15, curY - 10, 570, curY - 10)
        'Quote numbers
        curY = curY + 5
        Text(grf, ser, 13, col1, True)
        'Row 1 BOM Descriptions

        Dim stmp() As String = Split(bom.Desc, ":")
        For i As Int32 = 0 To stmp.Length - 1
            ' Description pieces of 80 or more characters drop to 9 points.
            If Len(stmp(i)) < 80 Then
                Text(grf, stmp(i).Trim, 11, col2, True, newline:=True)
            Else
                Text(grf, stmp(i).Trim, 9, col2, True, newline:=True)
            End If
        Next


        curY += 15
        For i As Int32 = 0 To UBound(myQuoteData)
            ' Quote lines stop at baseline 710 so they stay above the disclaimer area; any lines
            ' past that point are not printed.
            If curY >= 710 Then Exit For
            Text(grf, myQuoteData(i), 11, col2 - 30, True, newline:=True)

        Next

        'Additional Notes
        If addNote <> "" Then
            ' Notes go in the right column from baseline 180, one line per "||"-separated piece.
            curY = 180
            Text(grf, "Additional Notes:", 11, 310, True, newline:=True)
            Dim s() As String = Split(addNote, "||")
            For i As Int32 = 0 To UBound(s)
                Text(grf, s(i), 11, 310, newline:=True)
            Next
        End If

        ' The price block is centred at x 430, in the right column, from baseline 275.
        curY = 275
        Dim midPnt As Int32 = 430

#Region "Notice about price configuration and Document forward"
        TextCenter(grf, "Quoted price is as configured,", 11, True, newline:=True, midPt:=midPnt)
        TextCenter(grf, "Sales Tax and Energy Surcharge are not included", 11, True, newline:=True, midPt:=midPnt)
        curY += 10
        ' " ea." is appended when missing: "1,250.00" prints as "$1,250.00 ea.".
        If InStr(QuotePrice, " ea.") = 0 Then QuotePrice &= " ea."
        TextCenter(grf, $"${QuotePrice}", 13, True, newline:=True, midPt:=midPnt)

#End Region

        'Disclaimer replacement
        col1 = 15
        ' Here col1 and col2 are this routine's locals.
        col2 = 65
        ' Non-project quotes get the colour disclaimer (from 710) and three disclaimer lines from
        ' 735; project quotes get one line pointing to the appended page 2.
        If projectID = "" Then
            ColorDisclaimer(grf, bom.Desc)
            curY = 735
            Text(grf, "Disclaimer: ", 9, col1, True)
            Text(grf, "Any adjustments or changes to the configuration will initiate a new quoted price.", 9, col2, True, newline:=True)
            Text(grf, "The sales confirmation will reflect the final price per specifications ordered.", 9, col2, True, newline:=True)
            Text(grf, "Customer is responsible for reviewing quoted configuration for specification accuracy.", 9, col2, True)
        Else
            curY = 735
            Text(grf, "Attention: ", 9, col1, True)
            Text(grf, "Please review our detailed disclaimer page(2) for important information.", 9, col2, True)
        End If

    End Sub

    ' *************************
    ' WIP Work Sheet
    ' *************************
    ''' <summary>
    ''' Lists the open work orders of one location and WIP category, 30 to a page: part,
    ''' description, work order, quantity still to build and a line to write the quantity built.
    ''' Each item is asyId, part, description, work order id, work order name, quantity to build.
    ''' Returns "" when there is nothing to print.
    ''' </summary>
    Public Function CreateWipWorkSheet(loc As String, typ As String, items As List(Of String())) As String
        Try
            ' Nothing or an empty list returns "" before a document is created.
            If items Is Nothing OrElse items.Count = 0 Then Return ""
            Dim grf As XGraphics = Nothing
            ' The file name uses only the first two characters of loc.
            Dim fName As String = $"{tmpPath}{_Left(loc, 2)}-{typ} WIP Work Sheet.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "WIP Work Sheet"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{loc} {typ}"
            End With

            Const lines As Int32 = 30
            ' Pages are rounded up: 65 items give (65 + 29) \ 30 = 3 pages.
            Dim pages As Int32 = (items.Count + lines - 1) \ lines
            For p As Int32 = 1 To pages
                grf = XGraphics.FromPdfPage(pdfPageSize(outputPDF))
                WipWorkSheetFormat(grf, loc, typ, p, pages)
                ' Page 3 of 65 items prints items 60 to 64.
                For i As Int32 = (p - 1) * lines To Math.Min(p * lines, items.Count) - 1
                    WipWorkSheetLine(grf, items(i))
                Next
            Next

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Draws the page title, location, category, print time, page count and the column headers with
    ''' a 1-point rule, leaving curY ready for the first row.
    ''' </summary>
    Private Sub WipWorkSheetFormat(grf As XGraphics, loc As String, typ As String, page As Int32, pages As Int32)
        Dim pen As New XPen(XColors.Black, 1)
        curY = 30
        TextCenter(grf, "WIP WORK SHEET", 13, True, newline:=True)
        curY += 10
        ' The labels start at the module indent, whatever value the last document left there.
        Text(grf, "Location : ", 11, indent, True)
        Text(grf, loc, 11, newline:=True)
        Text(grf, "Category : ", 11, indent, True)
        Text(grf, typ, 11, newline:=True)
        Text(grf, "Printed : ", 11, indent, True)
        Text(grf, Now.ToString("MM/dd/yyyy h:mm tt"), 11)
        TextRight(grf, $"Page {page} of {pages}", fSZ.med, newline:=True)
        curY += 15
        Text(grf, "Part", 9, indent, True)
        Text(grf, "Description", 9, 130, True)
        Text(grf, "Work Order", 9, 360, True)
        Text(grf, "To Build", 9, 440, True)
        Text(grf, "Built", 9, 510, True, newline:=True)
        ' The rule sits 8 points above curY, just under the headers.
        grf.DrawLine(pen, 15, curY - 8, 575, curY - 8)
        ' Gap before the first row.
        curY += 8
    End Sub

    ''' <summary>
    ''' Prints one row: part, description cut to 45 characters, work order name and quantity to
    ''' build, then a gray writing line under "Built".
    ''' </summary>
    Private Sub WipWorkSheetLine(grf As XGraphics, itm As String())
        Dim pen As New XPen(XColors.Gray, 0.5)
        Text(grf, itm(1), 9, indent)
        ' Longer descriptions are cut to 45 characters to stay clear of the work order column at
        ' 360.
        Text(grf, _Left(itm(2), 45), 9, 130)
        Text(grf, itm(4), 9, 360)
        Text(grf, itm(5), 9, 440)
        ' The line sits 2 points below the row's baseline, from 500 to 575.
        grf.DrawLine(pen, 500, curY + 2, 575, curY + 2)
        ' Rows are 20 points apart, so 30 rows take 600 points below the header.
        curY += 20
        ' Text without newline moved curX along the row, so it is reset for the next row.
        curX = indent
    End Sub

    ''' <summary>
    ''' Makes a 4 x 2 WIP part label: the part and its description over a barcode of the NetSuite
    ''' item id. Returns the file path, or "" after an error.
    ''' </summary>
    Public Function WipLabel(part As String, desc As String, nsid As String) As String
        Try
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}{part} WIP Label.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "WIP Label"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{part} {desc}"
            End With

            ' The label page is 4 by 2 inches, 288 by 144 points.
            grf = XGraphics.FromPdfPage(pdfPageSize(outputPDF, 4, 2))

            curY = 20
            TextCenter(grf, part, 13, True, newline:=True)
            TextCenter(grf, _Left(desc, 50), 9, newline:=True)
            curY = 50
            ' The barcode starts at (14, 50) and is 260 wide, leaving its caption near 106.
            printBarCode(grf, nsid, 14)

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function

    ' *************************
    ' BELRATO Label Print Routine
    ' *************************
    Public Function Create_BELRATO_Labels(IDs As String()) As String
        ' Makes one 4 by 6 label per id from belratoGetGlassItem and returns the path, or "" when
        ' no page was made or after an error.
        Try
            Dim grf As XGraphics = Nothing
            Dim fName As String = $"{tmpPath}BELRATO Labels.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "BELRATO Labels"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = ""
            End With

            ' An empty id array gives no pages and so returns "".
            For i As Int32 = 0 To UBound(IDs)
                ' Each item is a field array read by position in BELRATO_Format.
                Dim thisItem() As String = belratoGetGlassItem(IDs(i))
                BELRATO_Format(grf, outputPDF, thisItem)
            Next
            'Save the PDF Document
            If outputPDF.PageCount = 0 Then Return ""
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""

    End Function


    ''' <summary>
    ''' Draws one glass label from the item fields: logo, due date, two top fields, branch name,
    ''' three detail lines, item and quantity counts, size, a symbol image, order number, six V
    ''' lines, optional NORREVO_Blue symbol, weight and a barcode of field 0.
    ''' </summary>
    Private Sub BELRATO_Format(grf As XGraphics, s_doc As PdfDocument, thisItem As String())
        Dim scmd As String
        '4"x 6"
        grf = XGraphics.FromPdfPage(pdfPageSize(s_doc, 4, 6))

        Dim _pdfImage As XImage
        _pdfImage = FromGdiPlusImage(My.Resources.QE_LOGO)

        Dim scls As Single = 0.08

        'Draw Logo at Top Left
        grf.DrawImage(_pdfImage, 10, 5, _pdfImage.PixelWidth * scls, _pdfImage.PixelHeight * scls)

        'Big Red Due Date
        curY = 20
        ' TextCenter draws 18-point text in Times New Roman, centred here at x 200.
        TextCenter(grf, $"DUE {thisItem(15)}", 18, True, newline:=True, midPt:=200)
        curX = 125
        curY = curY + 3
        Text(grf, $"{thisItem(25)}", 18, bold:=True)
        TextRight(grf, $"{thisItem(24)}", fSZ._xl, bold:=True)

        'Tracking ID
        curX = 15
        curY = 70
        ' Field 2 is printed through branch_toString.
        Text(grf, $"{branch_toString(thisItem(2))}", 18, bold:=True)

        'Alternate Tracking ID
        curX = 15
        curY = 100
        Text(grf, $"{thisItem(16)}", 13, uline:=True, newline:=True)
        Text(grf, $"{thisItem(12)}", 13, newline:=True)
        ' thisItem(30) not equal to 0 marks NORREVO: the line prints bold and the NORREVO_Blue symbol is
        ' added.
        Dim NORREVO As Boolean = IIf(thisItem(30) <> 0, True, False)
        ' A nonzero field 30 prints this line in bold and adds the NORREVO_Blue symbol further
        ' down.
        Text(grf, $"{thisItem(13)}", 13, bold:=NORREVO, newline:=True)

        'Item Number
        curY = 155
        TextCenter(grf, "ITEM", 13, midPt:=90)           'ITEM
        TextCenter(grf, "QTY", 13, midPt:=190, newLine:=True)           'QTY
        ' Item and quantity counts print as "n OF m", centred under the ITEM and QTY headings at x
        ' 90 and 190.
        TextCenter(grf, $"{thisItem(8)} OF {thisItem(7)}", 13, True, midPt:=90)  'ITEM NO
        TextCenter(grf, $"{thisItem(10)} OF {thisItem(9)}", 13, True, midPt:=190, newLine:=True)  'ITEM NO

        'Glass Size
        curY += 25
        TextCenter(grf, $"{thisItem(5)}", 28, True, newline:=True)
        ' The symbol image is the resource named "s" followed by field 23, drawn at 0.35 scale at
        ' (15, 230).
        scmd = $"s{thisItem(23)}"
        Dim imgSymbl As System.Drawing.Bitmap = My.Resources.ResourceManager.GetObject(scmd)
        scls = 0.35
        grf.DrawImage(FromGdiPlusImage(imgSymbl), 15, 230, imgSymbl.Width * scls, imgSymbl.Height * scls)

        'Order Number
        curY = 240
        TextRight(grf, $"ORD {thisItem(14)}", fSZ.lrg)
        curY = 265
        Text(grf, "V1", 9, 145)
        Text(grf, $"{thisItem(17)}", 9, 170, newline:=True)
        Text(grf, "V2", 9, 145)
        Text(grf, $"{thisItem(18)}", 9, 170, newline:=True)
        Text(grf, "V3", 9, 145)
        Text(grf, $"{thisItem(19)}", 9, 170, newline:=True)
        Text(grf, "V4", 9, 145)
        Text(grf, $"{thisItem(20)}", 9, 170, newline:=True)
        Text(grf, "V5", 9, 145)
        Text(grf, $"{thisItem(21)}", 9, 170, newline:=True)
        Text(grf, "V6", 9, 145)
        Text(grf, $"{thisItem(22)}", 9, 170, newline:=True)

        ' The symbol is drawn at full size at (215, 255), next to the V lines.
        If thisItem(30) <> 0 Then
            scls = 1
            Dim NorreVoSymbol As Bitmap = My.Resources.ResourceManager.GetObject("NORREVO_Blue")
            grf.DrawImage(FromGdiPlusImage(NorreVoSymbol), 215, 255, NorreVoSymbol.Width * scls, NorreVoSymbol.Height * scls)
        End If

        curY = 375
        Text(grf, "LOGO", 13, bold:=True)
        TextRight(grf, $"{thisItem(27)} lbs", fSZ.lrg, bold:=True)

        curY = 380
        Dim myNSID As String = thisItem(0)
        ' Field 0 becomes a 258 by 25 barcode from x 15; BELRATO 1 selects the other scan caption.
        printGlassCode(grf, myNSID, "", 15, "H", 258, 25, 1)

    End Sub

    ''' <summary>
    ''' Makes a 4 by 2 badge with the name, a barcode of bcCode and the role, and returns its path,
    ''' or "" after an error.
    ''' </summary>
    Public Function BadgeBarCode(bcCode As String, bcName As String, bcRole As String) As String
        Try
            ' In Dev mode " DEV" goes on the role, so it shows in both the file name and the
            ' badge.
            If Dev Then bcRole &= " DEV"
            Dim grf As XGraphics = Nothing
            Dim fName As String = tmpPath & $"{bcRole} Badge({bcName}).pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "User Badge"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"Bar Code: {bcCode}"
            End With

            ' A single 288 by 144 point page.
            grf = XGraphics.FromPdfPage(pdfPageSize(outputPDF, 4, 2))

            curY = 20
            TextCenter(grf, bcName, 13, True, newline:=True)
            curY = 40
            ' printBarCode does nothing for an empty code, leaving a badge with only name and
            ' role.
            printBarCode(grf, bcCode, 14)
            ' The role goes below the barcode and its caption, which end near 96.
            curY = 125
            TextCenter(grf, bcRole, 13, True, newline:=True)

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""


    End Function

    ''' <summary>
    ''' Draws a 260 by 50 Code 3 of 9 barcode at (x, curY) and a caption centred on the page width
    ''' 56 points below; curY ends on the caption's baseline.
    ''' </summary>
    Public Sub printBarCode(gr As XGraphics, code As String, Optional x As Int32 = 14)

        ' An empty code draws nothing and leaves curY unchanged.
        If code = "" Then Exit Sub
        ' Standard Code 3 of 9 encodes only capital letters, digits and a few symbols, so the code
        ' is upper-cased first.
        code = code.ToUpper

        Dim bcW As Int32 = 260
        Dim bcH As Int32 = 50
        Dim size As PdfSharp.Drawing.XSize = New PdfSharp.Drawing.XSize(bcW, bcH)
        Dim barCode3Of9 As PdfSharp.Drawing.BarCodes.BarCode = New PdfSharp.Drawing.BarCodes.Code3of9Standard(code, size)
        Dim font As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Arial", 8)
        Dim format As XStringFormat = New XStringFormat()

        format.Alignment = XStringAlignment.Center
        format.LineAlignment = XLineAlignment.Center

        ' "*" is the start and stop character of Code 3 of 9.
        barCode3Of9.StartChar = "*"
        barCode3Of9.EndChar = "*"
        gr.DrawBarCode(barCode3Of9, PdfSharp.Drawing.XBrushes.Black, New XFont("Verdana", 6), New XPoint(x, curY))

        'Kind of a goober way of getting the string centered on the bar code
        x = CInt(gr.PageSize.Width / 2)
        ' The caption's centre line goes 6 points below the bars.
        curY += bcH + 6
        ' The caption is centred on the page, not on x: on a 288-point label with x 14 the bars
        ' span 14 to 274, whose centre is 144, the same as the page centre.
        gr.DrawString(CleanBC(code), font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XPoint(x, curY), format)

    End Sub

    ''' <summary>
    ''' Makes a 4 x 6 label for each T item whose name ends in "-" followed by idx, so idx "2"
    ''' matches a name ending in "-2", or "-2_1" and "-2_2" for the two pieces of one lite.
    ''' </summary>
    Public Function CreateUnitGlassLabels_M(ser As String, idx As String, trk As String, cust As String, po As String, job As String, ship As String, tran As String, color As String, img As Image, bom As qeBOM, prodDesc As String, route As String) As String
        ' Makes a 4 by 6 label for each T item whose name ends in "-" followed by idx, or idx with
        ' a "_" piece suffix, and returns the path, or "" after an error.
        Try
            thisOrder = dbConfig(ser)
            Dim grf As XGraphics
            ' The file name includes idx, so each glass index gets its own file.
            Dim fName As String = $"{tmpPath}{ser}-{idx} Glass Labels.pdf"
            Dim outputPDF As New PdfDocument

            With outputPDF
                .Info.Title = "Glass Labels"
                .Info.Author = "Harbor Glassworks"
                .Info.Subject = $"{ser} Item#:{idx}"
            End With

            'Find the one T item that matches the index in the name   'STKD-TG1
            For t As Int32 = 0 To bom.BomItemCount - 1
                If Left(bom(t).Name, 1) = "T" Then
                    ' "T26-P-3_2" gives "3": the text after the last "-", then the part before any
                    ' "_".
                    Dim ps As String = Split(Mid(bom(t).Name, InStrRev(bom(t).Name, "-") + 1), "_")(0)
                    ' Every match adds a page, so both pieces of a shared lite get their own
                    ' label.
                    If ps = CInt(idx) Then
                        '------------------------------------------------
                        ' we have the correct index so print this glass
                        '------------------------------------------------

                        grf = XGraphics.FromPdfPage(pdfPageSize(outputPDF, 4, 6))

                        'Top level details and job details
                        curX = 15
                        curY = 20
                        LabelHeader(grf, trk, cust, po, job, "", ship, tran, route)

                        'PANEL OR DOOR ???   
                        curY = 115
                        Dim typ As String = "PANEL"
                        ' Names containing "-D-" print DOOR, all others PANEL.
                        If InStr(bom(t).Name, "-D-") <> 0 Then typ = "DOOR"
                        Text(grf, typ, 18, 50, True)


                        If InStr(bom(t).Desc, "Tag:") > 0 Then
                            ' Unlike the glass sheet, the printed tag keeps the "Tag:" marker.
                            Dim gTag As Object = Mid(bom(t).Desc, InStr(bom(t).Desc, "Tag:"))
                            TextRight(grf, gTag, fSZ._sm, bold:=True, newline:=True)
                        End If
                        ' The unit summary of the whole BOM prints right-aligned at baseline 100,
                        ' above the tag and type lines.
                        curY = 100
                        TextRight(grf, unitSummary(bom), fSZ._sm, bold:=True, newline:=True)


                        '  Place holder for image   110 x 1.5" = only when img is vertical
                        curX = 15
                        curY = 130
                        drawPic(grf, img, curX, curY, 0.35)

                        'Glass image -- Read from the glass table based on Transformer Number
                        'Starting at 1.125" and has to leave at least 1.125" of margin  3.5 - 1.125 = 2.375
                        curX = 160
                        curY = 125
                        ' The glass image comes from dbGlsRead with the matched index.
                        Dim imag As Image = dbGlsRead(ser, ps)
                        ' Images wider than 400 pixels move left by the extra width at 0.25 scale:
                        ' 600 pixels gives curX = 160 - 50 = 110.
                        If imag.Width > 400 Then
                            curX = curX - (imag.Width - 400) * 0.25
                        End If

                        drawPic(grf, imag, curX, curY, 0.25)
                        '--------------------------------

                        curY = 300
                        ' The parent BOM's name and ":"-separated description pieces print at 6
                        ' points from baseline 300.
                        Text(grf, bom.Name, 6, 15, True, newline:=True)
                        Dim stmp() As String = Split(bom.Desc, ":")
                        For i As Int32 = 0 To stmp.Length - 1
                            Text(grf, stmp(i).Trim, 6, 15, True, newline:=True)
                        Next

                        curY = curY + 11

                        Text(grf, bom(t).Name, 11, 20, True, newline:=True)
                        If Len(bom(t).Desc) < 45 Then
                            Text(grf, bom(t).Desc, 11, 20, True, newline:=True)
                        Else
                            Text(grf, bom(t).Desc, 9, 20, True, newline:=True)
                        End If

                        'Assembly Name 
                        Dim nsid As String = dbGetAssemblyNSID(bom(t).Name)
                        Dim ntxt As String = $"NSID {nsid} for {bom(t).Name}"
                        ' The barcode starts at x 20, in line with the glass name above it.
                        printSmBarCode(grf, nsid, ntxt, 20)
                    End If

                End If

            Next

            'Save the PDF Document
            outputPDF.Save(fName)
            outputPDF = Nothing
            Return fName

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ""


    End Function

    ' *************************
    ' Text handler
    ' *************************
    Public Sub textSW(gr As Drawing.Graphics, txt As String, fntSz As Integer)
        ' Draws one line at the module curX plus 25 and textCurY, then moves textCurY down by the
        ' measured line height.
        Dim fn As Font = New Font("Arial", fntSz)
        gr.DrawString(txt, fn, Brushes.Black, New Point(curX + 25, textCurY))
        Dim sz As SizeF
        sz = gr.MeasureString(txt, fn)
        textCurY = textCurY + sz.Height
    End Sub

    ''' <summary>
    ''' Centres one line on a bitmap of width bmpWidth by taking half the measured width off its
    ''' midpoint, then moves textCurY down by the line height.
    ''' </summary>
    Public Sub textSWCentered(gr As Drawing.Graphics, txt As String, fntSz As Integer, bmpWidth As Int32)
        Dim fn As Font = New Font("Arial", fntSz)
        Dim sz As SizeF
        sz = gr.MeasureString(txt, fn)
        ' On the 576-pixel label bitmap the midpoint is 288, so a 200-pixel line starts at 188.
        Dim cp As Single = bmpWidth / 2
        gr.DrawString(txt, fn, Brushes.Black, New Point(cp - sz.Width / 2, textCurY))
        textCurY = textCurY + sz.Height

    End Sub

    ''' <summary>
    ''' Right-aligns one line against bmpWidth and moves textCurY down; a single space, as its
    ''' callers pass, only adds a line of space.
    ''' </summary>
    Public Sub textSWRight(gr As Drawing.Graphics, txt As String, fntSz As Integer, bmpWidth As Int32)
        Dim fn As Font = New Font("Arial", fntSz)
        Dim sz As SizeF
        sz = gr.MeasureString(txt, fn)

        gr.DrawString(txt, fn, Brushes.Black, New Point(bmpWidth - sz.Width, textCurY))
        textCurY = textCurY + sz.Height

    End Sub

    ''' <summary>
    ''' Draws txt with its baseline at curY, starting at x or at the current curX when x is -1, and
    ''' moves curX right by the text width; with newline it moves curY down by the text height and
    ''' curX back to indent.
    ''' </summary>
    Private Sub Text(grf As XGraphics, txt As String, size As Int32, Optional x As Int32 = -1, Optional bold As Boolean = False, Optional uline As Boolean = False,
                     Optional newline As Boolean = False, Optional highlight As Boolean = False)
        Const tahoma As String = "Arial"
        Const microsfntSanSerif As String = "Microsoft Sans Serif"

        Dim options As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.WinAnsi)
        Dim faceName As String = tahoma
        Dim points As Int32 = size
        ' Sizes above 11 use Verdana and 28 uses Microsoft Sans Serif; everything else uses Arial,
        ' the value of the constant named tahoma.
        If size > 11 Then faceName = "Verdana"
        If size = 28 Then faceName = microsfntSanSerif
        ' x of -1 means carry on from curX, which lets several calls build one line: "Customer : "
        ' then the name.
        If x = -1 Then x = curX
        If x > -1 Then curX = x
        Dim fib As XFont = New XFont(faceName, points, XFontStyle.Regular, options)

        If bold And uline Then   'Bold and Underline
            fib = New XFont(faceName, points, XFontStyle.Bold Or XFontStyle.Underline, options)

        ElseIf bold Then
            fib = New XFont(faceName, points, XFontStyle.Bold, options)

        ElseIf Not bold And uline Then
            fib = New XFont(faceName, points, XFontStyle.Underline, options)

        End If

        ' The measured size drives both the highlight box and the cursor moves.
        Dim sz As XSize = grf.MeasureString(txt, fib)
        'Draw highlight if asked
        If highlight Then
            ' The yellow box runs from 2 points below the baseline to the text height above it,
            ' across the text width, and is drawn before the text so it sits behind it.
            Dim hPoints(3) As XPoint
            hPoints(0) = New XPoint(x, curY + 2)
            hPoints(1) = New XPoint(x, curY - sz.Height + 2)
            hPoints(3) = New XPoint(x + sz.Width, curY + 2)
            hPoints(2) = New XPoint(x + sz.Width, curY - sz.Height + 2)
            Dim dim_pen = New Pen(Drawing.Color.Yellow)
            grf.DrawPolygon(FromGdiPlusPen(dim_pen), XBrushes.Yellow, hPoints, XFillMode.Winding)
        End If

        ' PDFsharp's plain DrawString places y on the baseline, which is why curY is treated as a
        ' baseline throughout.
        grf.DrawString(txt, fib, XBrushes.Black, x, curY)
        ' curX moves by the width even without newline, so the next call with no x continues on
        ' the same line.
        curX = curX + sz.Width
        ' A newline steps down by the font's line height and returns to the margin.
        If newline Then
            curY = curY + sz.Height
            curX = indent
        End If

    End Sub

    ''' <summary>
    ''' Draws txt centred at midPt, or at the page centre when midPt is 0, with its baseline at
    ''' curY; curX is never changed, and newline only moves curY.
    ''' </summary>
    Private Sub TextCenter(grf As XGraphics, txt As String, size As Int32, Optional bold As Boolean = False, Optional uline As Boolean = False,
                            Optional newline As Boolean = False, Optional midPt As Int32 = 0, Optional highlight As Boolean = False)

        Dim options As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.WinAnsi)
        Dim faceName As String = "Arial"
        Dim points As Int32 = size
        If size > 11 Then faceName = "Verdana"
        ' 18-point text is drawn in Times New Roman here, unlike Text and TextRight.
        If size = 18 Then faceName = "Times New Roman"
        If size = 28 Then faceName = "Microsoft Sans Serif"

        Dim fib As XFont = New XFont(faceName, points, XFontStyle.Regular, options)

        If bold And uline Then   'Bold and Underline
            fib = New XFont(faceName, points, XFontStyle.Bold Or XFontStyle.Underline, options)
        ElseIf bold Then
            fib = New XFont(faceName, points, XFontStyle.Bold, options)
        ElseIf Not bold And uline Then
            fib = New XFont(faceName, points, XFontStyle.Underline, options)
        End If

        Dim sz As XSize = grf.MeasureString(txt, fib)
        ' On a 585-point page the centre is 292; a 100-point-wide string then starts at x 242.
        Dim cp As Int32 = IIf(midPt = 0, grf.PageSize.Width / 2, midPt)
        Dim cx As Int32 = cp - sz.Width / 2

        'Draw highlight if asked
        If highlight Then

            Dim hPoints(3) As XPoint
            hPoints(0) = New XPoint(cx, curY + 2)
            hPoints(1) = New XPoint(cx, curY - sz.Height + 2)
            hPoints(3) = New XPoint(cx + sz.Width, curY + 2)
            hPoints(2) = New XPoint(cx + sz.Width, curY - sz.Height + 2)
            Dim dim_pen = New Pen(Drawing.Color.Yellow)
            grf.DrawPolygon(FromGdiPlusPen(dim_pen), XBrushes.Yellow, hPoints, XFillMode.Winding)
        End If

        grf.DrawString(txt, fib, XBrushes.Black, cx, curY)
        ' A newline steps curY down by the text height without touching curX.
        If newline Then
            curY = curY + sz.Height
        End If
    End Sub

    ''' <summary>
    ''' Draws txt right-aligned so it ends R points from the right edge, roughly on the baseline
    ''' curY; it adds the text width to curX and, with newline, moves curY down and curX back to
    ''' indent.
    ''' </summary>
    Private Sub TextRight(grf As XGraphics, txt As String, size As fSZ, Optional R As Int32 = 15, Optional bold As Boolean = False, Optional uline As Boolean = False,
                            Optional newline As Boolean = False, Optional highlight As Boolean = False)

        Dim options As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.WinAnsi)
        Dim faceName As String = "Arial"
        ' The enum value is the point size, so fSZ._sm draws at 9 points.
        Dim points As Int32 = size
        If size > 11 Then faceName = "Verdana"
        If size = fSZ.xxl Then faceName = "Microsoft Sans Serif"
        Dim fib As XFont = New XFont(faceName, points, XFontStyle.Regular, options)

        If bold And uline Then   'Bold and Underline
            fib = New XFont(faceName, points, XFontStyle.Bold Or XFontStyle.Underline, options)
        ElseIf bold Then
            fib = New XFont(faceName, points, XFontStyle.Bold, options)
        ElseIf Not bold And uline Then
            fib = New XFont(faceName, points, XFontStyle.Underline, options)
        End If

        'Calculate the string width for the string in the current font and size
        Dim sz As XSize = grf.MeasureString(txt, fib)
        ' The rectangle's top is the text height above curY (plus 2), so the text lines up with
        ' Text output on the same curY; with R 15 on a 585-point page the text ends at x 570.
        Dim rw As XRect = New XRect(0, curY - sz.Height + 2, grf.PageSize.Width - R, sz.Height)
        Dim format As XStringFormat = New XStringFormat()
        ' Far alignment puts the text against the rectangle's right side.
        format.Alignment = XStringAlignment.Far

        'Draw highlight if asked
        If highlight Then
            Dim hPoints(3) As XPoint
            Dim x As Int32 = rw.BottomRight.X - sz.Width
            Dim y As Int32 = curY
            hPoints(0) = New XPoint(x, y + 2)
            hPoints(1) = New XPoint(x, y - sz.Height + 2)
            hPoints(3) = New XPoint(x + sz.Width, y + 2)
            hPoints(2) = New XPoint(x + sz.Width, y - sz.Height + 2)
            Dim dim_pen = New Pen(Drawing.Color.Yellow)
            grf.DrawPolygon(FromGdiPlusPen(dim_pen), XBrushes.Yellow, hPoints, XFillMode.Winding)
        End If

        grf.DrawString(txt, fib, XBrushes.Black, rw, format)
        ' curX is increased even though the text was not drawn at curX.
        curX = curX + sz.Width
        If newline Then
            curY = curY + sz.Height
            curX = indent
        End If

    End Sub

    ''' <summary>
    ''' Code 39 barcode with "*" as start and stop character. An empty code draws nothing and leaves
    ''' curY unchanged; an empty txt repeats the code as the caption. BELRATO = 1 changes only the scan
    ''' line text.
    ''' </summary>
    Public Sub printGlassCode(gr As XGraphics, code As String, Optional txt As String = "", Optional x As Int32 = 10, Optional orientation As String = "H", Optional width As Int32 = 200, Optional height As Int32 = 13, Optional BELRATO As Int32 = 0)

        If code = "" Then Exit Sub
        If txt = "" Then txt = code

        Dim size As PdfSharp.Drawing.XSize = New PdfSharp.Drawing.XSize(width, height)
        Dim barCode3Of9 As PdfSharp.Drawing.BarCodes.BarCode = New PdfSharp.Drawing.BarCodes.Code3of9Standard(code, size)

        ' The default scan caption is replaced only when BELRATO is 1.
        Dim scanTo As String = "SCAN TO PRINEMEX PRODUCTION"
        If BELRATO = 1 Then scanTo = "SCAN TO QG TRACKER"

        barCode3Of9.StartChar = "*"
        barCode3Of9.EndChar = "*"
        Dim format As XStringFormat = New XStringFormat()
        format.Alignment = XStringAlignment.Center
        format.LineAlignment = XLineAlignment.Center
        Dim font As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Arial", 6)

        ' "H" draws the bars at (x, curY), then the text caption and the bold scan caption centred
        ' under them; curY ends on the scan caption's line.
        If orientation = "H" Then
            gr.DrawBarCode(barCode3Of9, PdfSharp.Drawing.XBrushes.Black, New XFont("Verdana", 6), New XPoint(x, curY))

            'Place the code under the bar codes
            curY += height + 4
            Dim rt As PdfSharp.Drawing.XSize = gr.MeasureString(txt, font)
            ' Captions are centred on the bars: x 35 and width 200 put them at 135.
            curX = CInt(x + width / 2)
            gr.DrawString(txt, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XPoint(curX, curY), format)


            'Place the scan to tag line
            curY += 9
            font = New PdfSharp.Drawing.XFont("Arial", 11, XFontStyle.Bold)
            rt = gr.MeasureString(scanTo, font)
            curX = CInt(x + width / 2)

            gr.DrawString(scanTo, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XPoint(curX, curY), format)
        ElseIf orientation = "V" Then
            'Print the sideways and vertical version
            '   Use the font from the Text routine
            barCode3Of9.Direction = PdfSharp.Drawing.BarCodes.CodeDirection.BottomToTop
            gr.DrawBarCode(barCode3Of9, PdfSharp.Drawing.XBrushes.Black, New XFont("Verdana", 6), New XPoint(x, curY))

            ' The whole page transform is rotated by -90 degrees about the page centre and left
            ' rotated, so the captions, and anything drawn later on the page, use rotated
            ' coordinates.
            gr.RotateAtTransform(-90, New XPoint(gr.PageSize.Width / 2, gr.PageSize.Height / 2))

            x = 200
            ' The captions are placed in the rotated coordinates at x 200 and y 644 plus the bar
            ' height.
            curY = 644 + height
            gr.DrawString(txt, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XPoint(x, curY), format)

            curY += 9
            font = New PdfSharp.Drawing.XFont("Arial", 11, XFontStyle.Bold)      'Label over BC
            gr.DrawString(scanTo, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XPoint(x, curY), format)

        End If

    End Sub

    ''' <summary>
    ''' Draws a 200 by 13 Code 3 of 9 barcode at (x, curY), its caption 17 points lower and the scan
    ''' caption 9 points below that, all centred at x + 100; curY ends 26 points lower. An empty
    ''' code draws nothing and an empty txt repeats the code.
    ''' </summary>
    Public Sub printSmBarCode(gr As XGraphics, code As String, Optional txt As String = "", Optional x As Int32 = 10)
        If code = "" Then Exit Sub
        If txt = "" Then txt = code

        'BarCode 3 of 9 drawing
        Dim bch As Int32 = 13
        ' The size is fixed here, unlike printGlassCode, which takes it as parameters.
        Dim size As PdfSharp.Drawing.XSize = New PdfSharp.Drawing.XSize(200, bch)
        Dim barCode3Of9 As PdfSharp.Drawing.BarCodes.BarCode = New PdfSharp.Drawing.BarCodes.Code3of9Standard(code, size)

        barCode3Of9.StartChar = "*"
        barCode3Of9.EndChar = "*"
        Dim format As XStringFormat = New XStringFormat()
        format.Alignment = XStringAlignment.Center
        format.LineAlignment = XLineAlignment.Center
        Dim font As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Arial", 6)
        ' Starting at curY 730 on a 765-point page, the caption lands at 747 and the scan line at
        ' 756, inside the page.
        gr.DrawBarCode(barCode3Of9, PdfSharp.Drawing.XBrushes.Black, New XFont("Verdana", 6), New XPoint(x, curY))

        'Place the code under the bar codes
        curY += bch + 4
        ' x + 100 is the centre of the 200-point bars.
        gr.DrawString(txt, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XPoint(x + 100, curY), format)

        'Place the scan to tag line
        curY += 9
        font = New PdfSharp.Drawing.XFont("Arial", 11, XFontStyle.Bold)
        ' The bold scan caption is fixed here; only printGlassCode can change it.
        gr.DrawString("SCAN TO PRINEMEX PRODUCTION", font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XPoint(x + 100, curY), format)

    End Sub

    ''' <summary>
    ''' Draws the logo resource at the bottom-right corner, the company name at the top right and
    ''' order field 8 at the bottom right. curY ends at the page bottom, so callers set it again,
    ''' and thisOrder must already be loaded.
    ''' </summary>
    Private Sub AddLogo(grf As XGraphics, Optional scale As Single = 0.07)
        Dim pdfImg As XImage = FromGdiPlusImage(My.Resources.QE_LOGO)

        ' The logo's bottom-right corner sits 15 points in from the page's right and bottom edges
        ' at the given scale of its pixel size.
        grf.DrawImage(pdfImg, grf.PageSize.Width - pdfImg.PixelWidth * scale - 15, grf.PageSize.Height - pdfImg.PixelHeight * scale - 15, pdfImg.PixelWidth * scale, pdfImg.PixelHeight * scale)
        ' Labels call it with 0.035, which gets the smaller 9-point name at baseline 12; the
        ' full-page default uses 11 points at 15.
        If scale < 0.07 Then
            curY = 12
            TextRight(grf, $"HARBOR GLASSWORKS{Chr(174)}", fSZ._sm, 8)
        Else
            curY = 15
            TextRight(grf, $"HARBOR GLASSWORKS{Chr(174)}", fSZ.med, 8)
        End If
        ' ########
        'BOTTOM 0f the Page - Logo, page number, tracing information
        curY = grf.PageSize.Height - 7
        ' Order field 8 prints 7 points above the page bottom, under the logo.
        TextRight(grf, thisOrder(8), fSZ._sm, newline:=True) 'P.O. date

    End Sub


    ''' <summary>
    ''' Draws the part of txt before " / " as large translucent gray text, turned -55 degrees about
    ''' the page centre; an empty txt or an empty first part draws nothing. The page transform stays
    ''' changed, so callers draw it last.
    ''' </summary>
    Public Sub FinishWatermarkText(gr As XGraphics, txt As String)
        If txt = "" Then Exit Sub

        Dim options As XPdfFontOptions = New XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.WinAnsi)
        ' Alpha 40 out of 255 keeps the watermark faint behind the page content.
        Dim gray As XSolidBrush = New XSolidBrush(XColor.FromArgb(40, 83, 83, 83))
        ' Only the text before " / " is used, as in "Satin Brass / Left", which leaves the hinge
        ' side out.
        Dim wkStr() As String = Split(txt, " / ")  'Otherwise issues with '/' in the tracking number

        ' A colour string that starts with " / " leaves an empty first part, and nothing is drawn.
        If wkStr(0) = "" Then Exit Sub

        Dim sf As Single
        ' Size is calc at 75 for a string 19 characters long
        If Len(wkStr(0)) = 19 Then
            ' The font size scales so the text keeps about the length of 19 characters at 75
            ' points: 10 characters give 19 / 10 × 75 = 142.5 points and 38 give 37.5.
            sf = 1
        Else
            sf = 19 / Len(wkStr(0))
        End If


        ' Verdana in WinAnsi encoding, like the other text on the page.
        Dim fnt As XFont = New XFont("Verdana", 75 * sf, XFontStyle.Regular, options)
        Dim sz As XSize = gr.MeasureString(wkStr(0), fnt)


        ' The origin moves to the page centre and then turns, so the text is drawn centred on the
        ' middle of the page.
        gr.TranslateTransform(gr.PageSize.Width / 2, gr.PageSize.Height / 2)
        gr.RotateTransform(-55)
        gr.DrawString(wkStr(0), fnt, gray, sz.Width / 2 * (-1), sz.Height / 4)
    End Sub


    ''' <summary>
    ''' Copies the image into a Bitmap and draws it with its top-left corner at (x, y), sized to its
    ''' pixel dimensions times sz.
    ''' </summary>
    Private Sub drawPic(gr As XGraphics, p As Image, x As Int32, y As Int32, Optional sz As Double = 0.9)
        ' The Bitmap copy goes through FromGdiPlusImage as a PNG.
        Dim bmp As Bitmap = New Bitmap(p)
        Dim pdfImg As XImage = FromGdiPlusImage(bmp)

        gr.DrawImage(pdfImg, x, y, pdfImg.PixelWidth * sz, pdfImg.PixelHeight * sz)
    End Sub

    ''' <summary>
    ''' Cuts a wide image into side-by-side tiles 166 pixels wide and 232 high and draws them one
    ''' below another from (x, y), each scaled by sz.
    ''' </summary>
    Private Sub drawPicVert(gr As XGraphics, p As Image, x As Int32, y As Int32, Optional sz As Double = 0.9)
        Dim bmp As Bitmap = New Bitmap(p)
        'window  2.25h x 1.75w (232 x 166)
        Dim gW As Single = 232
        Dim gH As Single = 166
        ' Only whole tiles are drawn: a 700-pixel-wide image gives 700 \ 166 = 4 tiles, covering
        ' pixels 0 to 663.
        Dim gRow As Int32 = bmp.Width \ gH

        For i As Int32 = 0 To gRow - 1
            ' Tile i starts 166 × i pixels from the left and takes the top 232 rows.
            Dim rc As Rectangle = New Rectangle(gH * i, 0, gH, gW)
            Dim bmp1 As Bitmap = bmp.Clone(rc, bmp.PixelFormat)
            Dim pdfImg As XImage = FromGdiPlusImage(bmp1)
            ' Each tile goes one scaled tile height below the previous one: at 0.6 that is 232 ×
            ' 0.6 = 139.2 points.
            gr.DrawImage(pdfImg, x, y + i * pdfImg.PixelHeight * sz, pdfImg.PixelWidth * sz, pdfImg.PixelHeight * sz)
        Next
    End Sub

    ''' <summary>
    ''' This PDFsharp build reads images only from a file or a stream, so the bitmap goes in as PNG.
    ''' </summary>
    Private Function FromGdiPlusImage(img As Image) As XImage
        Dim ms As New MemoryStream
        ' PNG keeps the pixels and their transparency in the stream that PDFsharp reads.
        img.Save(ms, Imaging.ImageFormat.Png)
        Return XImage.FromStream(ms)
    End Function

    ''' <summary>The same pen for PDFsharp: its colour and width.</summary>
    Private Function FromGdiPlusPen(pen As Pen) As XPen
        Return New XPen(XColor.FromArgb(pen.Color.ToArgb()), pen.Width)
    End Function

End Module
