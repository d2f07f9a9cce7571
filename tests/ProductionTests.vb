Imports System.Reflection
Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL
Imports QE_Creator.com.netsuite.webservices

''' <summary>E. Production, logistics and shop floor, through the dashboards as the shop uses them.</summary>
Public Class ProductionTests
    ''' <summary>
    ''' Control event raisers such as OnMouseDoubleClick and OnClick are protected instance methods,
    ''' so Raise needs NonPublic together with Instance; with Public alone, GetMethod finds nothing.
    ''' </summary>
    Private Const hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' An ordered configuration made the way the configurators and the order form store one: a customer
    ''' (dbInsertCustomer), the saved file (dbConfigInsert), customer and unit details, the BOM (SaveBOM of
    ''' unitBOM) and picture (SaveImage), then the order (dbConfigOrdered) and its route (dbConfigDateChange).
    ''' </summary>
    Private Shared Function OrderedConfig(buildAt As String, color As String, rip As String, shipDt As Date, bom As qeBOM) As String
        ' A fresh six-digit customer number is drawn on each call, in the range 100000 to 999999.
        ' Every configuration gets its own customer row, and repeated runs do not all attach to
        ' one customer.
        Dim cust As String = CStr(New Random().Next(100000, 999999))
        ' The fields are positional. The customer number goes first and the build location buildAt
        ' goes fourth; the other values are fixed for every test.
        dbInsertCustomer({cust, Session.Unique("CUST"), "CO", buildAt, "R1", "", "Ann", "a@b.c", "Y", "Y", "Y", "", "", "T1", "", "Y", "N", "1", "Net 30", "", "0", "N"})
        ' The serial comes from the program's own counter, so it keys the config row, the saved
        ' file, the BOM, the image and the order alike.
        Dim serial As Long = dbGetNextSerial()
        Dim file As String = tmpPath & serial & ".xml"
        ' A stub XML file is written first, so dbConfigInsert records a path that exists on disk.
        IO.File.WriteAllText(file, "<config/>")
        dbConfigInsert(serial, file, "Pacific Series")
        ' The record is made active before the customer and detail updates fill in the rest of it.
        dbConfigActive(serial)
        dbConfigUpdateCustomer(serial, buildAt, cust, Session.Unique("PO"), "Builder")
        ' Only color and rip vary between tests. E3 passes rip "1" and then finds the serial on
        ' the ripped-metal dashboard; the others pass "0".
        dbConfigUpdateDetails(serial, color, "Clear", "72", "N", "N", "N", "H", "1", "F", "10", "0", "2", "Hinged", "L", rip, "N", "2", "42.5", "", "")
        ' SaveBOM receives only the serial and a name, so the BOM is handed over through the
        ' shared unitBOM. It must be assigned here, before the call.
        unitBOM = bom
        SaveBOM(serial, "Pacific")
        ' A blank 40×40 bitmap stands in for the configuration picture.
        SaveImage(serial, New Drawing.Bitmap(40, 40))
        Order(serial, buildAt, shipDt)
        ' The serial is returned as text because dbConfig, the list rows and the file names are
        ' all matched on the string form.
        Return CStr(serial)
    End Function

    ''' <summary>A unit with a set-up kit (one part ripped) and a powder coat assembly.</summary>
    Private Shared Function KitBom(part As String) As qeBOM
        ' The part argument varies the hinge number per test (HG-1, HG-2, and so on), while the
        ' kit and powder coat structure stays the same.
        Dim unit As New qeBOM("Pacific", "Pacific unit", 1, "", 2)
        Dim kit As New qeBOM("PKD-100", "Setup kit")
        kit.addItem(part, "Hinge", 2, "ea", 10, 9, "501", "")
        ' The channel is the only item with a rip note in its last argument. E3 therefore expects
        ' the ripped transfer order to hold exactly one item.
        kit.addItem("CH-9", "Channel", 1, "ea", 5, 4, "502", "Rip to 1in")
        unit.AddBom(kit, 30)
        Dim pc As New qeBOM("PD1-PCL", "Powder coat parts")
        pc.addItem("PC-RAIL", "Rail", 1, "ea", 5, 5, "503", "")
        unit.AddBom(pc, 5)
        Return unit
    End Function

    ''' <summary>
    ''' The method is looked up by name and by the runtime type of e, so e must match the handler's
    ''' parameter type exactly. If it does not, GetMethod returns Nothing and Invoke fails with a
    ''' null reference. Calling OnX runs the control's attached handlers just as the real event
    ''' would.
    ''' </summary>
    Private Shared Sub Raise(ctl As Object, method As String, e As EventArgs)
        ctl.GetType().GetMethod(method, hidden, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    ''' <summary>A double click on the list row that starts with text, as the mouse gives it.</summary>
    Private Shared Sub DoubleClickRow(lv As ListView, text As String)
        ' First throws if no row carries that text, so a missing row fails the test at this point.
        Dim it As ListViewItem = lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = text)
        ' Bounds is in the list's client coordinates. Offsetting by 5,5 puts the point inside the
        ' row rather than on its top-left edge, so a handler that locates the row from the mouse
        ' position lands on this one.
        Dim p As Drawing.Point = it.Bounds.Location + New Drawing.Size(5, 5)
        Raise(lv, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, p.X, p.Y, 0))
    End Sub

    Private Shared Sub SelectRow(lv As ListView, text As String)
        ' The selection is cleared first so exactly one row is selected. The dashboard menu
        ' commands act on whatever rows are selected.
        lv.SelectedItems.Clear()
        lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = text).Selected = True
    End Sub

    Private Shared Function Tabs(hub As frmWIP_Main) As TabControl
        ' The search covers nested children. Index 0 throws if the hub has no TabControl1, which
        ' turns a renamed control into an immediate failure.
        Return CType(hub.Controls.Find("TabControl1", True)(0), TabControl)
    End Function

    ''' <summary>The program's NetSuite service as an object (the tests don't reference the web services assembly).</summary>
    Private Shared Function Service() As Object
        ' Each call opens the service and logs in again before reading it. The field is shared,
        ' hence GetValue(Nothing), and the Object result makes the get and add calls below
        ' late-bound.
        mSalesOrder.OpenNS()
        mSalesOrder.LoginNetSuite()
        Return GetType(mSalesOrder).GetField("myService").GetValue(Nothing)
    End Function

    Private Shared Function NsGet(id As String, t As RecordType) As Record
        Dim r As ReadResponse = Service().get(mSalesOrder.refRecord(id, t))
        ' A failed read stops the test here, before a Nothing record could be cast to the expected
        ' type.
        Assert.True(r.status.isSuccess)
        Return r.record
    End Function

    ''' <summary>An assembly item with its on-hand quantity at 01, added to NetSuite as it is kept there.</summary>
    Private Shared Function SeedAssembly(prefix As String, onHand As Double) As AssemblyItem
        ' The program's NetSuite setup is prepared before the add, in the same way the forms do
        ' it.
        mNetSuite.prepNS(Nothing)
        Dim a As New AssemblyItem With {.itemId = Session.Unique(prefix), .description = "WIP frame"}
        ' quantityOnHandSpecified must be True. With the XmlSerializer's Specified pattern, a
        ' value-type field whose flag is False is left out of the request, and the item would be
        ' added without its on-hand quantity.
        a.locationsList = New AssemblyItemLocationsList With {.locations = {
            New AssemblyItemLocations With {.location = "01-Sarasota", .quantityOnHand = onHand, .quantityOnHandSpecified = True,
                                            .locationId = mSalesOrder.refRecord("4", RecordType.location)}}}
        Dim w As WriteResponse = Service().add(a)
        Assert.True(w.status.isSuccess)
        ' The new internal id is stored on the returned item, because later steps pass it to
        ' NsGet, dbAddPart and CreateWIPWorkOrder.
        a.internalId = CType(w.baseRef, RecordRef).internalId
        Return a
    End Function

    ''' <summary>The rows of tbl_trans_log for a serial (0 serial, 1 item, 2 type, 5 nsid), oldest first.</summary>
    Private Shared Function TransLog(serial As String) As String(,)
        Return dbTransactions(serial)
    End Function

    ''' <summary>
    ''' Rows copies one column down the first dimension. For a 3×6 log and col 2 it yields the three
    ''' type codes, and IndexOf on the result gives a row index back into data. With no rows, UBound
    ''' is -1 and the list stays empty.
    ''' </summary>
    Private Shared Function Rows(data(,) As String, col As Integer) As List(Of String)
        Dim l As New List(Of String)
        For i = 0 To UBound(data, 1)
            l.Add(data(i, col))
        Next
        Return l
    End Function

    ''' <summary>Whether the sheets "serial-name.pdf" were written in the last minute (serials repeat between runs).</summary>
    Private Shared Function Written(serial As String, ParamArray names() As String) As Boolean
        ' Both tests must pass for every name. A file left by an earlier run under the same serial
        ' fails the one-minute age check.
        Return names.All(Function(n) IO.File.Exists($"{tmpPath}{serial}-{n}.pdf") AndAlso IO.File.GetLastWriteTime($"{tmpPath}{serial}-{n}.pdf") > Now.AddMinutes(-1))
    End Function

    Private Shared Sub CloseReports()
        ' ToList copies the open reports first, since closing a form removes it from OpenForms
        ' while the loop would still be walking it.
        For Each f In Application.OpenForms.OfType(Of frmReport)().ToList()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub E1_LogisticsDashboardLoadsAnOrderAndPrintsSheetsLabelsAndPickList()
        Session.SignInAdmin()
        Dim ship As Date = Today.AddDays(3)
        ' The config is built at 01 with rip "0", so it appears on the logistics dashboard for
        ' location 01 and not on the ripped list.
        Dim serial As String = OrderedConfig("01", "Silver", "0", ship, KitBom("HG-1"))
        ' A new output folder per run means GetFiles below counts only the PDFs this test writes.
        ' Turning merge off keeps each document a separate file.
        Dim folder As String = IO.Path.Combine(tmpPath, Session.Unique("out"))
        IO.Directory.CreateDirectory(folder)
        writeReg("QE_OUTPUT1_FOLDER", folder)
        writeReg("QE_OUTPUT1_MERGE", False)
        Using d As New Dialogs()
            ' Reply is the answer given to each prompt raised while d is in use, and d.Messages
            ' collects the texts shown. Both are used in failure messages throughout.
            d.Reply = DialogResult.Yes
            ' This is the My.Forms default instance, which is disposed at the end so that the next
            ' test gets a newly built one.
            Dim f As frmLogisticsDB = QE_Creator.My.MyProject.Forms.frmLogisticsDB
            f.Show()
            f.cmbBorS.Text = "Ship From"
            f.cmbLoc.Text = "01"
            f.dtETA.Value = ship
            f.txtOpen.Text = serial
            ' The filters and the search text are set before btnOpen, which loads the list
            ' according to them, here by serial.
            f.rdSerial.Checked = True
            f.btnOpen.PerformClick()
            Assert.Equal(1, f.LV1.Items.Count)
            Assert.Equal("RT-A", f.LV1.Items(0).SubItems(frmLogisticsDB.Col.route).Text)
            Assert.Equal("85", f.LV1.Items(0).SubItems(frmLogisticsDB.Col.lbs).Text)

            ' Sheets and labels: PDFs in the folder, print flags and the print log.
            f.ckLoad.Checked = True : f.ckSetup.Checked = True : f.ckDoor.Checked = False
            f.btnCreate.PerformClick()
            Dim pdfs = IO.Directory.GetFiles(folder, "*.pdf")
            ' On failure, the message lists the files found and every dialog text, so a refused
            ' document shows why.
            Assert.True(pdfs.Length >= 3, String.Join(";", pdfs) & "|" & String.Join("|", d.Messages))
            ' dbConfig returns the record's fields by position. Field 61 is read back as the
            ' print-flag string after the create, and field 81 after the pick list.
            Assert.Equal("YYYNN", dbConfig(serial)(61))
            Assert.Equal("Y", f.LV1.Items(0).SubItems(frmLogisticsDB.Col.p1).Text)

            ' Pick list: the kit's parts times the unit quantity, flagged as printed.
            f.btnPickList.PerformClick()
            ' Last picks the most recently opened report form, which is the pick list that was
            ' just shown.
            Dim pick As frmReport = Application.OpenForms.OfType(Of frmReport)().Last()
            Assert.Equal("Hardware Picklist Report", pick.rptName)
            CloseReports()
            Assert.Equal("Y", dbConfig(serial)(81))

            ' Print log and status of the selected row.
            Dim logShown As Boolean
            ' The handler is registered before the click. It records whether the log opened for
            ' this serial and closes it, so the menu command can return.
            d.OnForm(GetType(frmPrintLog)) = Sub(pl)
                                                 logShown = CType(pl, frmPrintLog).Serial = serial
                                                 pl.Close()
                                             End Sub
            ' The print log and status commands work on the selected row, so the serial is
            ' selected first.
            SelectRow(f.LV1, serial)
            f.mnuPrintLog.PerformClick()
            Assert.True(logShown)
            ' The status form is only required to open without error; it is closed at once.
            d.OnForm(GetType(frmAssemblyStatus)) = Sub(s) s.Close()
            f.mnuStatus.PerformClick()

            ' Shipping review lists it for its ship date.
            f.dtOrder.Value = ship
            f.btnShipReview.PerformClick()
            ' LastOrDefault combined with NotNull gives a clear failure when no report opened,
            ' instead of an exception from Last.
            Dim review As frmReport = Application.OpenForms.OfType(Of frmReport)().LastOrDefault()
            Assert.NotNull(review)
            Assert.Contains(serial, Rows(review.rptData, 6))
            CloseReports()

            ' No document chosen: its message.
            f.ckLoad.Checked = False : f.ckSetup.Checked = False : f.ckSetupLbl.Checked = False
            f.ckDoor.Checked = False : f.ckDoorLbl.Checked = False
            f.btnCreate.PerformClick()
            Assert.Contains("Select at least one document format", d.Messages)
            f.Close()
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub E1_LoadSheetFromTheDashboardWeighsTheConfiguredGlass()
        Using d As New Dialogs()
            Dim cust As String = ""
            ' This config is built through the main form instead of OrderedConfig, so the glass
            ' weight comes from an actual configuration.
            Dim main As frmMain = OpenMain(d, cust)
            Dim serial As Long = NewGulf(d, main, Session.Unique("PO"))
            Order(serial, "01", Today.AddDays(3))
            Dim folder As String = IO.Path.Combine(tmpPath, Session.Unique("out"))
            IO.Directory.CreateDirectory(folder)
            writeReg("QE_OUTPUT1_FOLDER", folder)
            writeReg("QE_OUTPUT1_MERGE", False)
            d.Reply = DialogResult.No
            Dim f As frmLogisticsDB = QE_Creator.My.MyProject.Forms.frmLogisticsDB
            f.Show()
            f.txtOpen.Text = CStr(serial)
            f.rdSerial.Checked = True
            f.btnOpen.PerformClick()
            ' The weight shown on the dashboard is captured before printing, and the load sheet
            ' must print this same figure.
            Dim lbs As String = f.LV1.Items(0).SubItems(frmLogisticsDB.Col.lbs).Text
            Assert.NotEqual("0", lbs)
            f.ckLoad.Checked = True : f.ckSetup.Checked = False : f.ckSetupLbl.Checked = False
            f.ckDoor.Checked = False : f.ckDoorLbl.Checked = False
            f.btnCreate.PerformClick()
            f.Close()
            f.Dispose()
            ' The main form is closed before the PDF is read back.
            CloseMain(main)
            ' Single requires exactly one load sheet in the fresh folder.
            Using pdf = PdfSharp.Pdf.IO.PdfReader.Open(IO.Directory.GetFiles(folder, "*Load Sheet.pdf").Single(), PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly)
                ' UnfilteredValue is the decoded content stream. Text drawn as a PDF literal
                ' string sits in parentheses, hence the "(Weight: … lbs)" search.
                Dim content As Byte() = pdf.Pages(0).Contents.CreateSingleContent().Stream.UnfilteredValue
                Assert.Contains($"(Weight: {lbs} lbs)", Text.Encoding.ASCII.GetString(content))
            End Using
        End Using
    End Sub

    ''' <summary>23 assemblies: one page of 25 rows for a plain unit, two of 21 for a PC one (its disclaimer takes room).</summary>
    <Fact>
    Public Sub E1_LoadSheetPrintsEveryAssemblyOnThePagesItPlans()
        Session.SignInAdmin()
        ' The same 23 setups are printed under a plain description and under one ending in "PC",
        ' and the two differ only in page count.
        For Each desc In {"Pacific unit", "Pacific unit Bronze PC"}
            Dim bom As New qeBOM("Pacific", desc)
            For i = 1 To 23
                bom.AddBom(New qeBOM("SU-" & i, "Setup"), 1)
            Next
            Dim serial As String = OrderedConfig("07", "Clear", "0", Today.AddDays(3), bom)
            ' The sheet is built by calling the writer directly, which returns the written file's
            ' path.
            Dim file As String = mPdfCreate.CreateLoadSheet(serial, "T1", "Cust", "PO", "Job", "", "", "Chrome", New Drawing.Bitmap(40, 40), bom, "", "L", "")
            Dim pages As String() = PageTexts(file)
            ' With 23 rows, a plain unit fits on one page of 25; the PC layout holds 21 per page,
            ' so 23 spills onto a second page.
            Assert.Equal(If(desc.EndsWith("PC"), 2, 1), pages.Length)
            ' SU-23 is the last assembly added, so finding it shows the end of the list is not
            ' dropped at a page boundary.
            Assert.Contains("(SU-23)", String.Concat(pages))
        Next
    End Sub

    ''' <summary>The text drawn on each page of a written PDF.</summary>
    Private Shared Function PageTexts(file As String) As String()
        Using pdf = PdfSharp.Pdf.IO.PdfReader.Open(file, PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly)
            ' Each page's decoded content is turned into ASCII text separately, so page counts and
            ' per-page searches stay possible. The result is only searchable where text is drawn
            ' as literal strings.
            Return pdf.Pages.Cast(Of PdfSharp.Pdf.PdfPage).Select(Function(p) Text.Encoding.ASCII.GetString(p.Contents.CreateSingleContent().Stream.UnfilteredValue)).ToArray()
        End Using
    End Function

    ''' <summary>Setups of 30 and 10 items overflow page 1 in the second: the master copy's two setup pages print each item once.</summary>
    <Fact>
    Public Sub E1_ProdSheetSplitsTwoSetupsOverItsTwoSetupPages()
        Session.SignInAdmin()
        Dim bom As New qeBOM("Pacific", "Pacific unit")
        ' The tuples give each kit name and item count, producing parts PKD-A-1 to PKD-A-30 and
        ' HRDWR-B-1 to HRDWR-B-10.
        For Each kit In {("PKD-A", 30), ("HRDWR-B", 10)}
            Dim a As New qeBOM(kit.Item1, "Setup kit")
            For i = 1 To kit.Item2
                a.addItem($"{kit.Item1}-{i}", "Part", 1, "ea", 1, 1, "", "")
            Next
            bom.AddBom(a, 1)
        Next
        Dim serial As String = OrderedConfig("07", "Silver", "0", Today.AddDays(3), bom)
        Using d As New Dialogs()
            Dim file As String = mPdfCreate.CreateProdSheet(serial, "T1", "Cust", "PO", "Job", "", "", "Silver", New Drawing.Bitmap(40, 40), bom, "", "L", "", "0")
            Assert.True(file <> "", String.Join("|", d.Messages))
            ' Only the first two pages are joined, since the check concerns the master copy's
            ' setup pages and later copies repeat the parts.
            Dim master As String = String.Concat(PageTexts(file).Take(2))
            For Each part In {"PKD-A-1", "PKD-A-30", "HRDWR-B-1", "HRDWR-B-2", "HRDWR-B-10"}
                ' Splitting on the marker and subtracting one counts its occurrences. The
                ' parentheses make the match exact: "(PKD-A-1)" does not match inside
                ' "(PKD-A-10)", whereas a bare "PKD-A-1" would also be found in PKD-A-10 through
                ' PKD-A-19.
                Assert.Equal(1, Split(master, $"({part})").Length - 1)
            Next
        End Using
    End Sub

    ''' <summary>A part whose description starts with a dash and has no comma, on the setup, door and powder coat pages.</summary>
    <Fact>
    Public Sub E2_SheetsPrintADashDescriptionWithoutAComma()
        Session.SignInAdmin()
        Dim unit As New qeBOM("Pacific", "Pacific unit")
        ' The same spacer goes into both a setup kit and the powder coat assembly, so one part
        ' reaches every sheet being checked.
        For Each name In {"PKD-100", "PD1-PCL"}
            Dim a As New qeBOM(name, "Parts")
            a.addItem("SP-1", "-3/8 spacer", 1, "ea", 1, 1, "504", "")
            unit.AddBom(a, 1)
        Next
        Dim serial As String = OrderedConfig("07", "Bronze PC", "0", Today.AddDays(5), unit)
        Using d As New Dialogs()
            Assert.NotEqual("", mPdfCreate.CreateProdSheet(serial, "T1", "Cust", "PO", "Job", "", "", "Bronze PC", New Drawing.Bitmap(40, 40), unit, "", "L", "", "0"))
            ' unit(1) indexes the unit's children and is passed as the assembly for the powder
            ' sheet.
            Assert.NotEqual("", mPdfCreate.CreatePowderSheet(serial, "T1", "Cust", "PO", "Job", "", "", "Bronze PC", New Drawing.Bitmap(40, 40), unit(1), "", ""))
            ' No dialog may appear, because an error while laying out the dash description would
            ' show up as a message.
            Assert.Empty(d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub E2_PowderCoatGoesFromPrintThroughTransferToReceipt()
        Session.SignInAdmin()
        Dim serial As String = OrderedConfig("07", "Bronze PC", "0", Today.AddDays(5), KitBom("HG-2"))
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            ' A new frmPowder is used here rather than the default instance, so it is only closed.
            Dim f As New frmPowder
            f.Show()
            ' The list fills after Show returns, so the test polls until rows are there.
            Dialogs.WaitFor(Function() f.LV1.Items.Count > 0)
            SelectRow(f.LV1, serial)
            ' Delivering before printing is refused; that message is what this first step checks.
            f.mnuDeliver.PerformClick()
            Assert.Contains("Item NOT Printed & Prepared for Processing", d.Messages)

            SelectRow(f.LV1, serial)
            f.mnuPrint.PerformClick()
            ' Field 82 holds the powder coat status, which is read after every command in the
            ' chain below.
            Assert.Equal("Printed", dbConfig(serial)(82))
            Dim log = TransLog(serial)
            ' Column 2 of the log is the transaction type and column 5 the NetSuite id. The "T"
            ' row's id is used to fetch the transfer order.
            Dim tIdx As Integer = Rows(log, 2).IndexOf("T")
            Assert.True(tIdx >= 0)
            Dim tOrder As TransferOrder = NsGet(log(tIdx, 5), RecordType.transferOrder)
            Assert.Contains(serial, tOrder.memo)
            Assert.True(Written(serial, "Powdercoat Sheet", "Production Sheet", "PC Labels"), String.Join("|", d.Messages))

            ' The row is reselected before each command, since each step's status change is
            ' checked independently in field 82.
            SelectRow(f.LV1, serial)
            f.mnuDeliver.PerformClick()
            Assert.Equal("Delivered", dbConfig(serial)(82))
            SelectRow(f.LV1, serial)
            f.mnuReturn.PerformClick()
            Assert.Equal("Returned", dbConfig(serial)(82))
            SelectRow(f.LV1, serial)
            f.mnuTransfer.PerformClick()
            Assert.Equal("Transferred", dbConfig(serial)(82))
            SelectRow(f.LV1, serial)
            f.mnuReceive.PerformClick()
            Assert.Equal("Complete", dbConfig(serial)(82))
            log = TransLog(serial)
            Assert.Contains("O", Rows(log, 2))
            Assert.Contains("I", Rows(log, 2))
            ' The "O" fulfillment must be created from the transfer order made at print time,
            ' which ties the outgoing move to that order.
            Dim ff As ItemFulfillment = NsGet(log(Rows(log, 2).IndexOf("O"), 5), RecordType.itemFulfillment)
            Assert.Equal(tOrder.internalId, ff.createdFrom.internalId)
            ' The "I" receipt only has to be readable as an item receipt; NsGet itself asserts
            ' success.
            NsGet(log(Rows(log, 2).IndexOf("I"), 5), RecordType.itemReceipt)

            ' ckHide is cleared so that SelectRow can still find the now complete row for
            ' relabelling.
            f.ckHide.Checked = False
            SelectRow(f.LV1, serial)
            f.mnuReLabel.PerformClick()
            f.Close()
        End Using
    End Sub

    ''' <summary>A powder coat assembly of 40 items takes two pages, and each item prints on one of them.</summary>
    <Fact>
    Public Sub E2_PowderSheetSplitsItsItemsOverTwoPages()
        Session.SignInAdmin()
        Dim bom As New qeBOM("Pacific", "Pacific unit Bronze PC")
        Dim pc As New qeBOM("PD1-PCL", "Powder coat parts")
        For i = 1 To 40
            pc.addItem($"PC-{i}", "Rail", 1, "ea", 1, 1, "", "")
        Next
        bom.AddBom(pc, 1)
        Dim serial As String = OrderedConfig("07", "Bronze PC", "0", Today.AddDays(5), bom)
        Using d As New Dialogs()
            Dim pages As String() = PageTexts(mPdfCreate.CreatePowderSheet(serial, "T1", "Cust", "PO", "Job", "", "", "Bronze PC", New Drawing.Bitmap(40, 40), pc, "", "L"))
            Assert.Equal(2, pages.Length)
            ' Both ends of the list and a neighbouring middle pair are checked. An item duplicated
            ' or dropped across the page break would show a count other than one.
            For Each part In {"PC-1", "PC-33", "PC-34", "PC-40"}
                Assert.Equal(1, Split(String.Concat(pages), $"({part})").Length - 1)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub E3_RippedMetalIsPrintedCutTransferredAndCompleted()
        Session.SignInAdmin()
        ' Rip "1" puts this config on the ripped-metal dashboard, and the registry location below
        ' matches its build location 07.
        Dim serial As String = OrderedConfig("07", "Silver", "1", Today.AddDays(6), KitBom("HG-3"))
        writeReg("QE_RIPPED_LOC", "07")
        Using d As New Dialogs()
            Dim f As frmRipped = QE_Creator.My.MyProject.Forms.frmRipped
            f.Show()
            f.ckHide.Checked = True
            Dialogs.WaitFor(Function() f.LV1.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = serial))
            SelectRow(f.LV1, serial)
            ' Reprinting a job that has not been printed is refused with this message.
            f.mnuRePrint.PerformClick()
            Assert.Contains("Not started yet", d.Messages)

            SelectRow(f.LV1, serial)
            ' A failing print is rethrown with every dialog text attached, so the cause shows in
            ' the test output.
            Try
                f.mnuPrint.PerformClick()
            Catch ex As Exception
                Throw New Exception(String.Join("|", d.Messages), ex)
            End Try
            ' Field 87 holds the ripped status, which goes Printed, Ripped/Cut, Transferred and
            ' then Complete.
            Assert.Equal("Printed", dbConfig(serial)(87))
            Dim log = TransLog(serial)
            Dim tIdx As Integer = Rows(log, 2).IndexOf("T")
            Dim tOrder As TransferOrder = NsGet(log(tIdx, 5), RecordType.transferOrder)
            Assert.Equal(1, tOrder.itemList.item.Length)
            Assert.True(Written(serial, "Ripped Sheet", "Rip Label"), String.Join("|", d.Messages))

            SelectRow(f.LV1, serial)
            f.mnuRipped.PerformClick()
            Assert.Equal("Ripped/Cut", dbConfig(serial)(87))
            SelectRow(f.LV1, serial)
            f.mnuTransfer.PerformClick()
            Assert.Equal("Transferred", dbConfig(serial)(87))
            SelectRow(f.LV1, serial)
            f.mnuComplete.PerformClick()
            Assert.Equal("Complete", dbConfig(serial)(87))
            log = TransLog(serial)
            Assert.Contains("O", Rows(log, 2))
            Assert.Contains("I", Rows(log, 2))
            f.Close()
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub E4_ProjectIsClosedCompletedAndItsMadeQuantityChanged()
        Session.SignInAdmin()
        Dim serials As New List(Of String)
        For i = 0 To 1
            Dim s As String = CStr(dbGetNextSerial())
            serials.Add(s)
            ' val holds 37 empty fields. Field 5 is the serial, which the project list shows in
            ' column 4, and field 18 is the in-progress status.
            Dim val(36) As String
            For k = 0 To 36 : val(k) = "" : Next
            val(1) = "1001" : val(2) = Session.Unique("PRJ") : val(5) = s : val(6) = "20" : val(9) = "01" : val(18) = CStr(CInt(mProject.proStatuses.inProgress))
            val(36) = "Open"
            dbInsertProject(val)
        Next
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim f As frmProjectMain = QE_Creator.My.MyProject.Forms.frmProjectMain
            f.Show()
            Dialogs.WaitFor(Function() f.LV1.Items.Count > 0)
            ' Rows are found by the serial in column 4, since both projects share customer 1001.
            Dim row = Function(s As String) f.LV1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(4).Text = s)
            row(serials(0)).Selected = True
            f.mnuComplete.PerformClick()
            ' Column 24 of the project row holds the status code, and column 25 the closing status
            ' written below.
            Assert.Equal(CStr(CInt(mProject.proStatuses.complete)), dbProjectById(serials(0))(0, 24))

            f.LV1.SelectedItems.Clear()
            row(serials(1)).Selected = True
            ' The close dialog is filled and confirmed from its open handler, before mnuClose
            ' returns.
            d.OnForm(GetType(frmProjectClose)) = Sub(c)
                                                     Dim pc As frmProjectClose = c
                                                     pc.cmbStatus2.Text = "Lost to Another Vendor"
                                                     pc.txtReason.Text = "Price"
                                                     pc.Button1.PerformClick()
                                                 End Sub
            f.mnuClose.PerformClick()
            Assert.Equal("Lost to Another Vendor", dbProjectById(serials(1))(0, 25))

            f.btnExpBom.PerformClick()
            Assert.True(IO.File.Exists(tmpPath & "Project Report.csv"))
            f.Close()
            f.Dispose()

            ' The form starts from a made quantity of 0. With b3, a quantity of 5 would go below
            ' zero and is refused; with b2, a quantity of 7 leaves qty at "7".
            Dim m As New frmProjectMade With {.serial = serials(0), .qty = "0"}
            m.Show()
            m.b3.Checked = True : m.txtQty.Text = "5"
            m.btnSave.PerformClick()
            Assert.Contains("Setting Made Qty to less than Zero is not allowed", d.Messages.Last())
            m.b2.Checked = True : m.txtQty.Text = "7"
            d.Reply = DialogResult.OK
            m.btnSave.PerformClick()
            Assert.Equal("7", m.qty)
        End Using
    End Sub

    <Fact>
    Public Sub E5_BucketLimitsAreSetAndOrdersFillThem()
        Session.SignInAdmin()
        ' The ship date is random, 30 to 329 days ahead, so the bucket is unlikely to hold earlier
        ' runs' orders and the 300 check below reads this order alone.
        Dim ship As Date = Today.AddDays(30 + New Random().Next(300))
        Dim serial As String = OrderedConfig("03", "Silver", "0", ship, KitBom("HG-5"))
        dbConfigPrice(serial, 4, "150", "150", 0)
        ' The order's amount is added to the bucket for its ship date, which the sales bucket list
        ' then shows in column 3.
        mSalesOrder.incrementBuckets(serial)
        Using d As New Dialogs()
            Dim f As frmBucketSales = QE_Creator.My.MyProject.Forms.frmBucketSales
            f.Show()
            f.txt03.Text = "2500"
            f.btnSaveVal.PerformClick()
            Assert.Contains("Defaults Saved", d.Messages)
            ' Sales bucket defaults are keyed by location plus "$"; the build dashboard below
            ' stores its default under location plus "B".
            Assert.Equal("2500", dbBucketDefault("03$"))
            f.dt1.Value = ship
            f.cmbLoc.Text = "03$"
            Dim it As ListViewItem = f.lv1.Items.Cast(Of ListViewItem).First(Function(i) CDate(i.Text) = ship)
            Assert.Equal("300", it.SubItems(3).Text)
            f.Close()
            f.Dispose()
        End Using
        Using d As New Dialogs()
            Dim b As frmBucketBuild = QE_Creator.My.MyProject.Forms.frmBucketBuild
            b.Show()
            b.txt07.Text = "40"
            b.btnSaveVal.PerformClick()
            Assert.Equal("40", dbBucketDefault("07B"))
            b.Close()
            b.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub E5_BucketIsNotAddedWithoutALocation()
        Session.SignInAdmin()
        Using d As New Dialogs()
            Dim f As frmBucketTempering = QE_Creator.My.MyProject.Forms.frmBucketTempering
            f.Show()
            ' DoEvents lets the form finish its load work before the date and buttons are used.
            Application.DoEvents()
            ' The date is random, 400 to 3399 days ahead, so no earlier bucket value exists there
            ' and the empty result can only come from this refusal.
            Dim day As Date = Today.AddDays(400 + New Random().Next(3000))
            f.dt1.Value = day
            ' The row is added and saved without choosing a location, so nothing may be stored
            ' under 01$.
            f.btnLV1Add.PerformClick()
            f.btnSaveAdd.PerformClick()
            Assert.Equal("", dbBucketValue(CStr(day), "01$"))
            f.Close()
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub E6_StockDoorAndWipFlagsAreSavedAndAWrongEntryRefused()
        Session.SignInAdmin()
        Dim glass As String = Session.Unique("G-")
        Dim wip As String = Session.Unique("WA-")
        dbAddPart(glass, "Stock door glass", "", "ea", 10, 11, "", "", "", 1, 1, "SSS", 1, "", 0, 0, 0)
        dbAddPart(wip, "WIP frame", "", "ea", 10, 12, "", "", "", 1, 1, "SSS", 1, "", 0, 1, 0)
        Using d As New Dialogs()
            Dim f As frmStockDoor = QE_Creator.My.MyProject.Forms.frmStockDoor
            f.Show()
            ' Combo entries start with the part number, so the prefix match finds this part. If it
            ' is missing, FindIndex gives -1 and nothing is selected.
            f.cmbParts.SelectedIndex = f.cmbParts.Items.Cast(Of String).ToList().FindIndex(Function(s) s.StartsWith(glass))
            ' The lowercase "sf" is refused with a message, while "FSF" is accepted and saved as
            ' the part's stock flag.
            f.txtAlt.Text = "sf"
            f.btnSave.PerformClick()
            Assert.Contains("Invalid Entry", d.Messages)
            f.txtAlt.Text = "FSF"
            f.btnSave.PerformClick()
            Assert.Equal("FSF", dbGetStockFlag(glass))
            f.Close()
            f.Dispose()

            Dim w As New frmWIP_StockFlags
            w.Show()
            w.txtFilter.Text = wip
            ' The filter on the unique part number is expected to leave this part as the first
            ' row.
            w.lv1.Items(0).Selected = True
            w.txtAlt.Text = "SFF"
            w.btnSave.PerformClick()
            Assert.Equal("SFF", dbGetStockFlag(wip))
            w.Close()
        End Using
    End Sub

    <Fact>
    Public Sub E7_WipHubOpensEachTabAndTheOverviewReportsPipelineAndTodaysBuilds()
        Session.SignInAdmin()
        ' The WIP forms read their location from this registry value.
        writeReg("QEC_WIP_Loc", "01-Sarasota")
        Dim item As String = Session.Unique("WA-")
        ' WIP activity is logged under serial 500. The "B" row carries 3 in the eleventh argument,
        ' the column that the build tests read quantities from, and this is what should make
        ' today's built total at least 3.
        dblogTransaction("500", item, "W", "01", "01", Session.Unique("9"), "WO1", "4", "W", 0, 0, Today.ToShortDateString, "")
        dblogTransaction(500, item, "B", "01", "01", Session.Unique("9"), "WO1", "4", "W", 0, "3", "", "")
        Using d As New Dialogs()
            Dim f As frmWIP_Main = QE_Creator.My.MyProject.Forms.frmWIP_Main
            f.Show()
            f.mnuReview.PerformClick()
            f.mnuWorkOrders.PerformClick()
            f.mnuTransfer.PerformClick()
            f.mnuFlags.PerformClick()
            ' Each tab hosts its form as the page's first control. Their order shows the overview
            ' opened with the hub, followed by one tab per menu clicked.
            Dim forms = Tabs(f).TabPages.Cast(Of TabPage).Select(Function(p) p.Controls(0).GetType()).ToList()
            Assert.Equal({GetType(frmWIP_Overview), GetType(frmWIP_Create_WO), GetType(frmWIP_Build_WO), GetType(frmWIP_Transfer), GetType(frmWIP_StockFlags)}, forms)
            Dim ov As frmWIP_Overview = Tabs(f).TabPages(0).Controls(0)
            ' The report link is raised through its protected OnClick, which is matched to
            ' EventArgs by its runtime type.
            Raise(ov.rptWPL, "OnClick", EventArgs.Empty)
            Dim rpt As frmReport = Application.OpenForms.OfType(Of frmReport)().Last()
            Assert.Contains(item, Rows(rpt.rptData, 1))
            Assert.True(CSng(ov.wAbt.Text) >= 3, "built today: " & ov.wAbt.Text)
            CloseReports()
            f.Close()
            f.Dispose()
        End Using
    End Sub

    Private Shared Function WipTab(Of T As Form)(hub As frmWIP_Main, menu As ToolStripMenuItem) As T
        menu.PerformClick()
        ' Last returns the newest tab of type T, so clicking the same menu again gives the form it
        ' just opened.
        Return Tabs(hub).TabPages.Cast(Of TabPage).Select(Function(p) p.Controls(0)).OfType(Of T).Last()
    End Function

    <Fact>
    Public Sub E8_WorkOrderIsCreatedFromNetSuiteBalanceAndLabelled()
        Session.SignInAdmin()
        writeReg("QEC_WIP_Loc", "01-Sarasota")
        ' The assembly starts with 2 on hand, which the review must show in lblOH after the double
        ' click.
        Dim a As AssemblyItem = SeedAssembly("WA-", 2)
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim hub As frmWIP_Main = QE_Creator.My.MyProject.Forms.frmWIP_Main
            hub.Show()
            Dim f As frmWIP_Create_WO = WipTab(Of frmWIP_Create_WO)(hub, hub.mnuReview)
            ' Reviewing before a location and type are chosen is refused with this message.
            f.btnReviewNS.PerformClick()
            Assert.Contains("Select a single WIP category", d.Messages)
            f.cmbLoc.Text = "01-Sarasota"
            f.cmbType.Text = "WA-Sub Assembly Item"
            f.btnReviewNS.PerformClick()
            DoubleClickRow(f.lv1, a.itemId)
            Assert.Equal("2", f.lblOH.Text)
            f.txtQty.Text = "6"
            f.dt1.Value = Today.AddDays(2)
            f.btnSave.PerformClick()
            ' Each open WIP work order row has the item in column 0, the NetSuite id in column 3,
            ' the ordered quantity in column 5 and the built quantity in column 6.
            Dim wo = dbGetOpenWipWorkOrders("01", True)
            Dim idx As Integer = Rows(wo, 0).IndexOf(a.itemId)
            Assert.True(idx >= 0)
            Assert.Equal("6", wo(idx, 5))
            Dim nsWo As WorkOrder = NsGet(wo(idx, 3), RecordType.workOrder)
            Assert.Equal(a.internalId, nsWo.assemblyItem.internalId)
            Assert.Equal(6.0, nsWo.quantity)

            f.ckLabelPaper.Checked = True
            ' The row is double-clicked again after ticking label paper, so the label is made for
            ' this item.
            DoubleClickRow(f.lv1, a.itemId)
            f.btnLabel.PerformClick()
            Assert.True(IO.File.Exists(tmpPath & a.itemId & " WIP Label.pdf"), String.Join("|", d.Messages))
            hub.Close()
            hub.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub E9_WorkOrderIsBuiltAndTheWorkSheetPrinted()
        Session.SignInAdmin()
        writeReg("QEC_WIP_Loc", "01-Sarasota")
        Dim a As AssemblyItem = SeedAssembly("DF-", 0)
        ' The part is added locally under the NetSuite item id, with the internal id among its
        ' values, so the build form can match it.
        dbAddPart(a.itemId, "Door frame", "", "ea", 10, CSng(a.internalId), "", "", "", 1, 1, "SSS", 1, "", 0, 1, 0)
        mNetSuite.prepNS(Nothing)
        ' A work order for 5 exists before the hub opens, so the build list has a row to build
        ' against.
        Assert.True(mNetSuite.CreateWIPWorkOrder(a.internalId, a.itemId, "5", "01", Today.ToShortDateString))
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim hub As frmWIP_Main = QE_Creator.My.MyProject.Forms.frmWIP_Main
            hub.Show()
            Dim f As frmWIP_Build_WO = WipTab(Of frmWIP_Build_WO)(hub, hub.mnuWorkOrders)
            f.cmbLoc.Text = "01-Sarasota"
            f.cmbType.Text = f.cmbType.Items.Cast(Of Object).Select(Function(o) CStr(o)).First(Function(s) s.StartsWith("DF"))
            f.ckPipeline.Checked = True
            f.btnPrint.PerformClick()
            ' The work sheet's file name is not fixed, so any PDF written in the last minute whose
            ' path contains DF is accepted.
            Assert.True(IO.Directory.GetFiles(tmpPath, "*.pdf").Any(Function(p) IO.File.GetLastWriteTime(p) > Now.AddMinutes(-1) AndAlso p.Contains("DF")), String.Join("|", d.Messages))

            DoubleClickRow(f.lv1, a.itemId)
            f.txtQty.Text = "3"
            f.btnBuild.PerformClick()
            Dim wo = dbGetOpenWipWorkOrders("01", True)
            Dim idx As Integer = Rows(wo, 0).IndexOf(a.itemId)
            Assert.Equal("3", wo(idx, 6))
            Dim item As AssemblyItem = NsGet(a.internalId, RecordType.assemblyItem)
            ' On-hand at 01 goes from 0 to 3, exactly the quantity built.
            Assert.Equal(3.0, item.locationsList.locations.First(Function(l) l.location.StartsWith("01")).quantityOnHand)
            hub.Close()
            hub.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub E9_BuildBeyondTheWorkOrderLogsTheExtraQuantity()
        Session.SignInAdmin()
        writeReg("QEC_WIP_Loc", "01-Sarasota")
        Dim a As AssemblyItem = SeedAssembly("DF-", 0)
        dbAddPart(a.itemId, "Door frame", "", "ea", 10, CSng(a.internalId), "", "", "", 1, 1, "SSS", 1, "", 0, 1, 0)
        mNetSuite.prepNS(Nothing)
        Assert.True(mNetSuite.CreateWIPWorkOrder(a.internalId, a.itemId, "5", "01", Today.ToShortDateString))
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim hub As frmWIP_Main = QE_Creator.My.MyProject.Forms.frmWIP_Main
            hub.Show()
            Dim f As frmWIP_Build_WO = WipTab(Of frmWIP_Build_WO)(hub, hub.mnuWorkOrders)
            f.cmbLoc.Text = "01-Sarasota"
            f.cmbType.Text = f.cmbType.Items.Cast(Of Object).Select(Function(o) CStr(o)).First(Function(s) s.StartsWith("DF"))
            ' 7 built on a work order of 5: the work order builds 5, an assembly build the other 2.
            DoubleClickRow(f.lv1, a.itemId)
            f.txtQty.Text = "7"
            f.btnBuild.PerformClick()
            Dim log = TransLog("500")
            ' The built quantities are taken in log order, oldest first, from column 10 of this
            ' item's "B" rows. Building 7 on an order of 5 must log 5 and then 2, in that order.
            Dim built = Enumerable.Range(0, UBound(log, 1) + 1).Where(Function(i) log(i, 1) = a.itemId AndAlso log(i, 2) = "B").Select(Function(i) dbl(log(i, 10))).ToArray()
            Assert.Equal({5.0, 2.0}, built)
            hub.Close()
            hub.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub E10_WipStockIsTransferredAndUnbuiltToRaw()
        Session.SignInAdmin()
        writeReg("QEC_WIP_Loc", "01-Sarasota")
        ' Five start on hand, and the part's flag value differs from the other seeded parts.
        Dim a As AssemblyItem = SeedAssembly("ES-", 5)
        dbAddPart(a.itemId, "Cut extrusion", "", "ea", 10, CSng(a.internalId), "", "", "", 1, 1, "SSF", 1, "", 0, 1, 0)
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim hub As frmWIP_Main = QE_Creator.My.MyProject.Forms.frmWIP_Main
            hub.Show()
            Dim f As frmWIP_Transfer = WipTab(Of frmWIP_Transfer)(hub, hub.mnuTransfer)
            f.cmbLoc1.Text = "01-Sarasota"
            f.cmbType.Text = "ES-Sq Cut Extrusion"
            f.btnReviewNS.PerformClick()
            DoubleClickRow(f.lv1, a.itemId)
            f.cmbLoc2.Text = "06-Albemarle"
            ' Choosing the destination ticks ckRAW on its own, so the transfer also unbuilds the
            ' item to raw stock.
            Assert.True(f.ckRAW.Checked)
            ' Nine is more than the 5 on hand, so the save is refused and nothing is logged.
            f.txtQty.Text = "9"
            f.btnSave.PerformClick()
            Assert.Contains("Enter Quantity Less than On-Hand", d.Messages)
            f.txtQty.Text = "2"
            f.btnSave.PerformClick()
            Dim log = TransLog("500")
            Dim types = Enumerable.Range(0, UBound(log, 1) + 1).Where(Function(i) log(i, 1) = a.itemId).Select(Function(i) log(i, 2)).ToList()
            ' A quantity of 2 logs an "M" move and then a "U" unbuild for this item, and leaves 5
            ' − 2 = 3 on hand at 01.
            Assert.Equal({"M", "U"}, types)
            Dim item As AssemblyItem = NsGet(a.internalId, RecordType.assemblyItem)
            Assert.Equal(3.0, item.locationsList.locations.First(Function(l) l.location.StartsWith("01")).quantityOnHand)
            hub.Close()
            hub.Dispose()
        End Using
    End Sub

End Class
