Imports System.Reflection
Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>D. Search and reports, F. administration and master data, as the user drives them from frmMain.</summary>
Public Class ReportsAndAdminTests

#Region "Helpers"
    ''' <summary>A customer of the admin's branch, added through the program's own data function.</summary>
    Private Shared Function NewCustomer(Optional name As String = Nothing) As String
        ' Every one of the 22 fields is set to an empty string first, so no field that
        ' dbInsertCustomer receives is Nothing.
        Dim v(21) As String
        For i = 0 To 21 : v(i) = "" : Next
        ' A random six-digit account number, from 100000 to 999999, that is returned as the
        ' customer's key.
        v(0) = CStr(New Random().Next(100000, 999999))
        v(1) = If(name, Unique("Cust"))
        v(2) = "Test Co"
        ' The customer gets the signed-in admin's location, so branch-filtered lists show it.
        v(3) = MyUser(UserData.Location)
        v(8) = "1" : v(9) = "1" : v(10) = "1"
        dbInsertCustomer(v)
        Return v(0)
    End Function

    ''' <summary>A configuration saved the way the configurators save one (dbConfigInsert), for a customer.</summary>
    Private Shared Function NewConfig(product As String, cust As String, po As String) As Long
        ' The serial is taken before the insert, and the same value is later used to update the
        ' customer, PO and status of the configuration.
        Dim serial As Long = dbGetNextSerial()
        Dim file As String = IO.Path.GetTempFileName()
        ' A minimal configuration file in the temp folder stands in for the file the configurators
        ' write; only its path is passed to dbConfigInsert.
        IO.File.WriteAllText(file, "<config/>")
        dbConfigInsert(serial, file, product)
        ' Binds the configuration to the admin's location, the customer and the PO, which the
        ' search and reports then filter on.
        dbConfigUpdateCustomer(serial, MyUser(UserData.Location), cust, po, "")
        Return serial
    End Function

    Private Shared Sub Ordered(serial As Long)
        ' Marks the configuration as ordered with values built from its serial. Serial 1234, for
        ' example, gives the order "SO1234" and "071234", and "07" is also the location the cut
        ' summary test filters on.
        dbConfigOrdered(CStr(serial), "SO" & serial, "07" & serial, Today.ToShortDateString, "N", "07", "", "Y", "N", "",
                        0, 0, "0", "", "SO" & serial, "", "", "", "", "", "", "", "", "", "")
    End Sub

    ''' <summary>Raises a click (or double click) on a control that has no PerformClick, e.g. a label link.</summary>
    Private Shared Sub Raise(c As Control, Optional handler As String = "OnClick")
        ' Uses reflection to call the protected OnClick, or the handler named, on Control with
        ' EventArgs.Empty, which raises the event as if the user had acted. It suits only handlers
        ' whose argument is a plain EventArgs, such as OnClick and OnDoubleClick.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub RightClick(lv As ListView, itm As ListViewItem, subItem As Integer)
        ' Bounds of the chosen cell in the list's own coordinates; moving 2 pixels in from its
        ' corner keeps the point inside that cell rather than on its border.
        Dim r As Rectangle = itm.SubItems(subItem).Bounds
        Dim args As New MouseEventArgs(MouseButtons.Right, 1, r.X + 2, r.Y + 2, 0)
        ' Raises a right-button mouse-down at that point through the protected OnMouseDown, so the
        ' list's own handling sees a right click on that cell before the context menu item is
        ' clicked.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lv, {args})
    End Sub

    ''' <summary>Closes every report window, so the next one found is the new one.</summary>
    Private Shared Sub CloseReports()
        ' ToList takes a copy first, because closing a form removes it from Application.OpenForms
        ' while the loop is still going through it.
        For Each r In Application.OpenForms.OfType(Of frmReport)().ToList() : r.Close() : Next
        ' Lets the close messages run, so the closed reports are gone before the next one is
        ' looked for.
        Application.DoEvents()
    End Sub

    ''' <summary>The report window that ShowReport opened, once its Shown has filled it.</summary>
    Private Shared Function Report() As frmReport
        ' A report counts as filled once it has a name and its count label starts with "Record
        ' Count". Without this wait the test could read an empty list.
        Dialogs.WaitFor(Function() Application.OpenForms.OfType(Of frmReport)().Any(Function(r) r.lblName.Text <> "" AndAlso r.lblCount.Text.StartsWith("Record Count")))
        ' Last takes the newest filled report in OpenForms. The callers close all reports first,
        ' so only the one just opened matches.
        Return Application.OpenForms.OfType(Of frmReport)().Last(Function(r) r.lblCount.Text.StartsWith("Record Count"))
    End Function

    Private Shared Function Rows(lv As ListView) As List(Of String)
        ' Each row becomes its cells joined by "|". SubItems includes the first column, so the
        ' row's item text is part of the string, and a search for any one cell's text works on it.
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToList()
    End Function

    ''' <summary>Exports the report to CSV as the user does and returns the file's text.</summary>
    Private Shared Function ExportReport(rpt As frmReport) As String
        ' The expected export path: the report name plus " Export.csv" in tmpPath.
        Dim file As String = tmpPath & rpt.lblName.Text & " Export.csv"
        ' The path is rebuilt from the report name on each pass, with an invalid file name
        ' character replaced by "_".
        For Each c In IO.Path.GetInvalidFileNameChars() : file = tmpPath & (rpt.lblName.Text & " Export").Replace(c, "_"c) & ".csv" : Next
        ' Deleting any earlier file first means that the existence check below proves this export
        ' wrote it.
        If IO.File.Exists(file) Then IO.File.Delete(file)
        ' The CSV label has no PerformClick, so its click is raised directly.
        Raise(rpt.lblCSV)
        Assert.True(IO.File.Exists(file), "no export " & file)
        Return IO.File.ReadAllText(file)
    End Function

    Private Shared Function ReadCsv(name As String, action As Action) As String
        ' The action must write to tmpPath with exactly this name plus ".csv"; any other name
        ' fails the existence check even when an export happened.
        Dim file As String = tmpPath & name & ".csv"
        If IO.File.Exists(file) Then IO.File.Delete(file)
        action()
        Assert.True(IO.File.Exists(file), "no export " & file)
        Return IO.File.ReadAllText(file)
    End Function

    Private Shared Function PickCustomer(d As Dialogs, cust As String) As Action(Of Form)
        ' Location "All" keeps the branch filter from hiding the account, and the account number
        ' is typed as the search before OK.
        Return Sub(f)
                   Dim c = CType(f, frmCustomer)
                   c.cmbLoc.SelectedItem = "All"
                   c.txtSearch.Text = cust
                   c.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>Answers frmDateSelect with a range, as dateReport in frmMain asks for one.</summary>
    Private Shared Sub DateRange(d As Dialogs, from As Date, [to] As Date)
        ' A single registration answers every frmDateSelect that opens until it is replaced. D2
        ' sets it once before walking all its reports, and sets a new range later for its empty
        ' report.
        d.OnForm(GetType(frmDateSelect)) = Sub(f)
                                               Dim ds = CType(f, frmDateSelect)
                                               ds.dt1.Value = from
                                               ds.dt2.Value = [to]
                                               ds.btnOK.PerformClick()
                                           End Sub
    End Sub

    ''' <summary>The text of the newest mail the Outlook stand-in wrote whose text holds the given text.</summary>
    Private Shared Function Mail(containing As String) As String
        ' Mails are read from the folder named by the "Outlook.Outbox" setting, or from QE_Outbox
        ' under the temp folder when no setting is given.
        Dim outbox As String = Configuration.ConfigurationManager.AppSettings("Outlook.Outbox")
        If String.IsNullOrEmpty(outbox) Then outbox = IO.Path.Combine(IO.Path.GetTempPath(), "QE_Outbox")
        ' An empty string when no mail exists, so Assert.Contains on the result fails instead of
        ' throwing here.
        If Not IO.Directory.Exists(outbox) Then Return ""
        ' Each message.html in any subfolder is read, newest first by last write time, so a mail
        ' from an earlier run that holds the same text loses to a fresh one.
        For Each f In New IO.DirectoryInfo(outbox).GetFiles("message.html", IO.SearchOption.AllDirectories).OrderByDescending(Function(x) x.LastWriteTime)
            Dim t As String = IO.File.ReadAllText(f.FullName)
            If t.Contains(containing) Then Return t
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Drives a window that the program opens with ShowDialog. The work runs from the window's own modal loop (not
    ''' from the Dialogs timer), so the message boxes it raises are answered too; the window is closed afterwards
    ''' and a failure is kept for Rethrow.
    ''' </summary>
    Private Shared Sub InForm(Of T As Form)(d As Dialogs, failures As List(Of Exception), work As Action(Of T))
        ' BeginInvoke queues the work on the form's own message queue, so it runs after ShowDialog
        ' has started the modal loop and the form is fully shown.
        d.OnForm(GetType(T)) = Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                                          Try
                                                                              work(CType(f, T))
                                                                          Catch ex As Exception
                                                                              ' An exception here would be raised inside the modal
                                                                              ' loop rather than in the test method, so it is
                                                                              ' stored and raised by Rethrow after the menu click
                                                                              ' returns.
                                                                              failures.Add(ex)
                                                                          End Try
                                                                          ' The work may already have closed the form, as
                                                                          ' several callers do, so Close runs only on a form
                                                                          ' still open and shown; this lets ShowDialog return
                                                                          ' either way.
                                                                          If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                                                      End Sub))
    End Sub

    Private Shared Sub Rethrow(failures As List(Of Exception))
        ' Only the first stored failure is thrown. ExceptionDispatchInfo keeps its original stack
        ' trace, so the test report points into the work where it failed.
        If failures.Count > 0 Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failures(0)).Throw()
    End Sub

    Private Shared Function OpenMain() As frmMain
        Dim main As New frmMain()
        ' Show and then DoEvents let the main window's load and shown handlers run before its
        ' menus are clicked.
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Closing the main window signs out; the next steps of a test sign in again.</summary>
    Private Shared Sub CloseMain(main As frmMain)
        main.Close()
        ' The close is processed before signing in again, so the sign-out it causes cannot undo
        ' the new sign-in.
        Application.DoEvents()
        Session.SignInAdmin()
    End Sub
#End Region

#Region "D. Search and reports"
    ''' <summary>
    ''' Searches by PO for two configurations of one customer, narrows to one product, copies a cell
    ''' from the context menu, and exports the filtered list.
    ''' </summary>
    <Fact>
    Public Sub D1_SearchFindsQuotesByFilterCopiesACellAndExports()
        Session.SignInAdmin()
        Dim po As String = Unique("PO")
        Dim cust As String = NewCustomer()
        Dim pacific As Long = NewConfig("Pacific Series", cust, po)
        Dim gulf As Long = NewConfig("Gulf Series", cust, po)
        Using d As New Dialogs()
            Dim main = OpenMain()
            main.mnuSearch.PerformClick()
            ' Single also checks that the menu opened exactly one search window.
            Dim s = Application.OpenForms.OfType(Of frmSearch)().Single()
            ' The status box shows "All" once the form has filled its lists; searching earlier
            ' would run against an unfilled form.
            Dialogs.WaitFor(Function() s.cmbStat.Text = "All")
            ' With no search value, the submit only raises the message.
            s.btnSubmit.PerformClick()
            Assert.Contains("Enter a Search value", d.Messages)

            s.tSearch.Text = po
            s.btnSubmit.PerformClick()
            ' The expected order lists the Gulf configuration, saved second, before the Pacific
            ' one.
            Assert.Equal({CStr(gulf), CStr(pacific)}, s.LV1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            s.cmbProd.Text = "Pacific Series"
            s.btnSubmit.PerformClick()
            ' The product filter keeps only the Pacific configuration, and it stays set for the
            ' export below.
            Assert.Equal({CStr(pacific)}, s.LV1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            Assert.Equal(po, s.LV1.Items(0).SubItems(frmSearch.Col.ponumber).Text)

            RightClick(s.LV1, s.LV1.Items(0), frmSearch.Col.ponumber)
            s.mnuCopyCell.PerformClick()
            ' The copied text carries a trailing space after the PO, and the assertion expects it.
            Assert.Equal(po & " ", Clipboard.GetText())

            ' The export is written as "Search Report.csv" and holds only the rows left by the
            ' product filter, so the Gulf serial must be absent.
            Dim csv As String = ReadCsv("Search Report", Sub() s.btnExpBom.PerformClick())
            Assert.Contains(CStr(pacific), csv)
            Assert.DoesNotContain(CStr(gulf), csv)
            s.Close()
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Seeds a quote, an order and a print-log entry, then opens every management report from the
    ''' main menu, first in detail and then in summary.
    ''' </summary>
    <Fact>
    Public Sub D2_ManagementReportsListTheDataAndExport()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        Dim quote As Long = NewConfig("Pacific Series", cust, Unique("PO"))
        ' The Pacific configuration is given the Quoted status, so the quotes report lists it.
        dbConfigUpdateStatusAndReason(quote, ConfigStatus.Quoted, "")
        Dim order As Long = NewConfig("Atlantic Series", cust, Unique("PO"))
        Ordered(order)
        dbLogPrintEvent(CStr(order), "L", "Production sheet printed")
        ' Closes leftover reports so that Report() can only find the ones this test opens.
        CloseReports()
        Using d As New Dialogs()
            Dim main = OpenMain()
            ' Yesterday to tomorrow covers everything this test wrote today.
            DateRange(d, Today.AddDays(-1), Today.AddDays(1))
            ' A report paired with Nothing is only opened and waited on; a value is a text that
            ' one of its rows must hold.
            Dim expect As New Dictionary(Of ToolStripMenuItem, String) From {
                {main.mnuRptQuotes, CStr(quote)}, {main.mnuRptConfig, CStr(order)}, {main.mnuRptCustConfig, CStr(order)},
                {main.mnuRptOrders, CStr(order)}, {main.mnuRptQuoteToOrder, CStr(order)}, {main.mnuRptETA, CStr(order)},
                {main.mnuRptPriceVar, Nothing}, {main.mnuRptShip, Nothing}, {main.mnuRptSubmitToOrder, Nothing},
                {main.mnuRptNorrevo, Nothing}, {main.mnuRpt3rd, Nothing}, {main.mnuRptProjects, Nothing},
                {main.mnuRptPrintLog, "Production sheet printed"}, {main.mnuRptErrorLog, Nothing}, {main.mnuRptTransLog, Nothing},
                {main.mnuRptScanLog, Nothing}, {main.mnuRptUsers, "admin"}, {main.mnuRptCustomers, Nothing},
                {main.mnuRptMultipliers, Nothing}, {main.mnuRptParts, Nothing}, {main.mnuRptGrid, Nothing}}
            ' Every report is opened with summary off and then on. Rows and exports are checked
            ' only in the detail pass, where the seeded values are expected to appear.
            For Each summary In {False, True}
                main.mnuSummary.Checked = summary
                For Each kv In expect
                    kv.Key.PerformClick()
                    Dim rpt = Report()
                    If kv.Value IsNot Nothing AndAlso Not summary Then
                        Assert.True(Rows(rpt.LV1).Any(Function(r) r.Contains(kv.Value)), kv.Key.Text & " lacks " & kv.Value)
                        ' The export holds the shown columns of every row.
                        Dim hit = rpt.LV1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(x) x.Text.Contains(kv.Value)))
                        Dim csv As String = ExportReport(rpt)
                        Assert.Contains(hit.Text, csv)
                        ' One header line plus one line per row: a report of 3 rows must give 4
                        ' non-empty lines. Empty lines, such as a trailing newline, are dropped
                        ' before counting.
                        Assert.Equal(rpt.LV1.Items.Count + 1, csv.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
                    End If
                    rpt.Close()
                Next
            Next
            ' A range with no data gives an empty report.
            main.mnuSummary.Checked = False
            DateRange(d, New Date(2001, 1, 1), New Date(2001, 1, 2))
            main.mnuRptQuotes.PerformClick()
            Dim empty = Report()
            ' The count label must read exactly "Record Count: 0" for a range with no data.
            Assert.Equal("Record Count: 0", empty.lblCount.Text)
            empty.Close()
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Seeds a customer price and a contract through their own windows, then opens each pricing and
    ''' contract report from the reports window and looks for those values in its rows.
    ''' </summary>
    <Fact>
    Public Sub D3_PricingAndContractReportsListCustomerPricesAndContracts()
        Session.SignInAdmin()
        Dim name As String = Unique("Cust")
        ' The generated name is kept in its own variable, apart from the account number returned.
        Dim cust As String = NewCustomer(name)
        Dim part As String = NewPart()
        SetCustomerPrice(cust, part, "12.5")
        Dim contract As String = AddContract(cust, "345")
        CloseReports()
        Using d As New Dialogs()
            Dim main = OpenMain()
            main.mnuReportsPlus.PerformClick()
            Dim rp = Application.OpenForms.OfType(Of frmReportsPlus)().Single()
            ' Each label opens one report; Nothing means the report is only opened and waited on.
            Dim checks As New Dictionary(Of Control, String) From {
                {rp.lblItemPrice, part}, {rp.lblItemPriceChange, "Pricing for " & part & " set to 12.5"},
                {rp.lblContractReview, "345"}, {rp.lblContractChanges, "Contract " & contract & " Added"},
                {rp.lblContractInactive, contract}, {rp.lblCustInfo, Nothing}, {rp.lblContractActivity, Nothing}}
            For Each kv In checks
                ' These labels take a plain click, the default handler of Raise.
                Raise(kv.Key)
                Dim rpt = Report()
                If kv.Value IsNot Nothing Then Assert.True(Rows(rpt.LV1).Any(Function(r) r.Contains(kv.Value)), rpt.lblName.Text & " lacks " & kv.Value)
                rpt.Close()
            Next
            rp.Close()
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Seeds one ordered configuration and lists it in the cut summary for location "07". It then
    ''' exports the list and opens the cut report.
    ''' </summary>
    <Fact>
    Public Sub D4_CutSummaryListsOrdersAndExports()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        Dim order As Long = NewConfig("Pacific Series", cust, Unique("PO"))
        Ordered(order)
        Using d As New Dialogs()
            Dim main = OpenMain()
            main.mnuCutSummary.PerformClick()
            Dim cs = Application.OpenForms.OfType(Of frmCutSummary)().Single()
            ' Index 0 is selected once the location list has loaded; the "07" choice is set only
            ' after that.
            Dialogs.WaitFor(Function() cs.cmbLoc.SelectedIndex = 0)
            ' "07" is the location Ordered writes, so the new order falls in this filter.
            cs.cmbLoc.Text = "07"
            cs.btnSubmit.PerformClick()
            Assert.Contains(CStr(order), cs.LV1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            ' The cut summary's export is written as "Logistics Report.csv".
            Dim csv As String = ReadCsv("Logistics Report", Sub() cs.btnExpBom.PerformClick())
            Assert.Contains(CStr(order), csv)
            ' Cleared so that the report opened by the next button is the one Report() finds.
            CloseReports()
            cs.btnCutsB.PerformClick()
            Report().Close()
            cs.Close()
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Logs a print event for a serial and finds it in the user's own print log, in its export, and
    ''' in the print log of that serial and department.
    ''' </summary>
    <Fact>
    Public Sub D5_PrintLogsListTheUsersAndTheSerialsPrints()
        Session.SignInAdmin()
        ' A serial number only, with no configuration saved under it; the print log event is
        ' written for it directly.
        Dim serial As String = CStr(dbGetNextSerial())
        ' A unique message lets the test find its own entry among earlier ones.
        Dim msg As String = Unique("Load sheet ")
        dbLogPrintEvent(serial, "L", msg)
        Using d As New Dialogs()
            Dim main = OpenMain()
            Dim listed As List(Of String) = Nothing, csv As String = Nothing
            Dim failures As New List(Of Exception)
            ' The user's print log opens with ShowDialog, so it is driven through InForm and its
            ' results are carried out in the variables captured here.
            InForm(Of frmMyPrintLog)(d, failures, Sub(pl)
                                                   ' The list starts at the time the form opened: the user picks an earlier day.
                                                   pl.dt1.Value = Today.AddDays(-1)
                                                   listed = Rows(pl.LV)
                                                   csv = ReadCsv("MyPrintLog", Sub() pl.btnExpBom.PerformClick())
                                                   pl.Close()
                                               End Sub)
            ' Returns only once the modal print log has closed, which the work does itself after
            ' reading the list and export.
            main.mnuPrintLogL.PerformClick()
            Rethrow(failures)
            Assert.True(listed.Any(Function(r) r.Contains(serial) AndAlso r.Contains(msg)))
            Assert.Contains(msg, csv)
            CloseMain(main)
        End Using
        ' Opened on its own after the main window has closed, with the serial and the "L"
        ' department of the logged event; Single means exactly one entry is expected for that
        ' serial.
        Dim log As New frmPrintLog With {.Serial = serial, .Dept = "L"}
        log.Show()
        Assert.Contains(msg, Rows(log.LV).Single())
        log.Close()
    End Sub
#End Region

#Region "F. Administration"
    ''' <summary>
    ''' Takes one new user through the whole user window: add, badge, change to a customer user,
    ''' password reset, disable and delete. Each change is checked in the data or in the mail it
    ''' sends.
    ''' </summary>
    <Fact>
    Public Sub F1_AdminAddsChangesResetsDisablesAndDeletesAUser()
        Session.SignInAdmin()
        ' Lowercased so the ID typed, the one searched for and the one read back from the data all
        ' match.
        Dim id As String = Unique("u").ToLower
        Using d As New Dialogs()
            ' Yes answers every confirmation in this test.
            d.Reply = DialogResult.Yes
            Dim u As New frmSystem_Users()
            u.Show()
            Application.DoEvents()
            u.btnAdd.PerformClick()
            u.txtUserID.Text = id
            u.txtFullName.Text = "Test " & id
            u.cmbUserRole.Text = "PRINEMEX CSR"
            u.cmbLocation.Text = "07-Port Orange"
            u.txtEmail.Text = id & "@example.com"
            u.ckReports.Checked = True
            u.btnSave.PerformClick()
            Dim row() As String = dbValidUserID(id)
            ' The role is stored as the number of the enum value, so the check compares with CInt
            ' of UserRole.CSR turned into text.
            Assert.Equal(CStr(CInt(UserRole.CSR)), row(UserData.Role))
            ' With ckReports ticked, the controlled access row is expected to hold "1" at index 8.
            Assert.Equal("1", dbGetControlledAccess(id)(8))
            Assert.Contains("User Added", Mail(id))

            ' The badge: refused to a CSR, a barcode PDF of the user's number for a scanning user.
            u.tSearch.Text = id
            ' Searching by the unique ID leaves this user as the only row, which is selected and
            ' double-clicked to load it into the form.
            u.lvUser.Items(0).Selected = True
            Raise(u.lvUser, "OnDoubleClick")
            u.btnBadge.PerformClick()
            ' With a CSR role the badge is refused, so the last message must be this one.
            Assert.Equal("Feature is for BELRATO Admin or Scanning", d.Messages.Last())
            u.cmbUserRole.Text = "PRINEMEX Production"
            u.ckBELRATOProd.Checked = True
            u.btnBadge.PerformClick()
            ' The PDF name carries " DEV" when Dev is set and the user's full name in brackets,
            ' here "Test " followed by the ID.
            Using pdf = PdfSharp.Pdf.IO.PdfReader.Open(tmpPath & $"BELRATO User{If(Dev, " DEV", "")} Badge(Test {id}).pdf", PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly)
                ' The subject must hold the padded user number shown in the list, and a page of
                ' 288 by 144 points is 4 by 2 inches at 72 points to the inch.
                Assert.Equal({"Bar Code: QR" & pad(u.lvUser.Items(0).Text, 6), "288x144"}, {pdf.Info.Subject, $"{pdf.Pages(0).Width.Point}x{pdf.Pages(0).Height.Point}"})
            End Using

            ' Change: the user opened from the list becomes a customer user of an account.
            Dim cust As String = NewCustomer()
            u.tSearch.Text = id
            u.lvUser.Items(0).Selected = True
            Raise(u.lvUser, "OnDoubleClick")
            Assert.Equal(id, u.txtUserID.Text)
            u.cmbUserRole.Text = "Customer (Quote)"
            ' A customer role needs an account; the picker answers the frmCustomer window that the
            ' double click on the account box opens.
            d.OnForm(GetType(frmCustomer)) = PickCustomer(d, cust)
            Raise(u.txtCustomer, "OnDoubleClick")
            Assert.Equal(cust, u.txtCustomer.Text)
            u.btnSave.PerformClick()
            Assert.Equal(cust, dbValidUserID(id)(UserData.Account))
            Assert.Contains("User Change", Mail(id))

            ' Reset the password: the InputBox offers a random one and the mail quotes it.
            u.lvUser.Items(0).Selected = True
            Raise(u.lvUser, "OnDoubleClick")
            Dim pass As String = Nothing
            ' The InputBox is a plain Form, so the handler is registered on Form itself. It takes
            ' the offered password from the first text box, then accepts it.
            d.OnForm(GetType(Form)) = Sub(f)
                                          pass = f.Controls.OfType(Of TextBox)().First().Text
                                          f.DialogResult = DialogResult.OK
                                      End Sub
            u.btnReset.PerformClick()
            Assert.False(String.IsNullOrEmpty(pass))
            Assert.Contains(pass, Mail("Password Reset"))
            ' Logging in with the offered password must find the same user, which proves the reset
            ' was stored and not only mailed.
            Assert.Equal(id, dbValidLogin(id, pass)(UserData.UserId))

            ' Disable, then delete.
            u.cmbUserRole.Text = "Disabled"
            u.btnSave.PerformClick()
            ' The disable is saved through the same Save as any other role change.
            Assert.Equal(CStr(CInt(UserRole.Disabled)), dbValidUserID(id)(UserData.Role))
            ' Disabled users are hidden by default, so the filter is turned off to reach the user
            ' again for deleting.
            u.ckHideDisabled.Checked = False
            u.lvUser.Items(0).Selected = True
            Raise(u.lvUser, "OnDoubleClick")
            u.btnDelete.PerformClick()
            ' After the delete, the ID no longer counts as used.
            Assert.False(dbNameUsed(id))

            ' The bucket and stock-door buttons open their windows, which load without an error.
            d.Messages.Clear()
            Dim opened As New List(Of String)
            For Each t In {GetType(frmBucketSales), GetType(frmBucketTempGP), GetType(frmBucketTempTD), GetType(frmStockDoor)}
                ' Each handler records the window's type name and closes it, so the buttons return
                ' in turn and the order they opened in can be compared.
                d.OnForm(t) = Sub(f)
                                  opened.Add(f.GetType().Name)
                                  f.Close()
                              End Sub
            Next
            u.btnBucketSV.PerformClick() : u.btnBucketGP.PerformClick() : u.btnBucketTD.PerformClick() : u.btnStockDoor.PerformClick()
            Assert.Equal({"frmBucketSales", "frmBucketTempGP", "frmBucketTempTD", "frmStockDoor"}, opened.ToArray())
            Assert.Empty(d.Messages)
            u.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Saves twice from an added entry: first with nothing filled in, then with a customer role but
    ''' no account. Exactly the two messages shown must be raised, in that order.
    ''' </summary>
    <Fact>
    Public Sub F1_UserEntriesTheFormChecksGetTheirMessages()
        Session.SignInAdmin()
        Using d As New Dialogs()
            Dim u As New frmSystem_Users()
            u.Show()
            u.btnAdd.PerformClick()
            u.btnSave.PerformClick()
            u.txtUserID.Text = Unique("u")
            u.txtFullName.Text = "Someone"
            u.cmbUserRole.Text = "Customer (Net)"
            u.cmbLocation.Text = "07-Port Orange"
            u.txtEmail.Text = "someone@example.com"
            u.btnSave.PerformClick()
            Assert.Equal({"User ID cannot be blank!", "Customer Account cannot be blank for a Customer Role!"}, d.Messages.ToArray())
            u.Close()
        End Using
    End Sub

    ''' <summary>Adds a contract for the customer through frmContracts; returns its id.</summary>
    Private Shared Function AddContract(cust As String, price As String) As String
        ' Yes answers the confirmations, and the picker chooses the customer when Select opens
        ' frmCustomer.
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            d.OnForm(GetType(frmCustomer)) = PickCustomer(d, cust)
            Dim c As New frmContracts()
            c.Show()
            c.btnAdd.PerformClick()
            c.btnSelect.PerformClick()
            c.cmbConfig.SelectedIndex = 0
            c.tDoor.Text = "30"
            c.tOpen.Text = "36"
            ' The return box is filled only when the chosen configuration shows it.
            If c.tRtn.Visible Then c.tRtn.Text = "24"
            c.tHeight.Text = "72"
            c.cmbColor.SelectedIndex = 0
            c.cmbGlass.SelectedIndex = 0
            c.tPlus.Text = "1"
            c.tMinus.Text = "1"
            c.tPrice.Text = price
            c.btnSave.PerformClick()
            ' Messages that start with "Allow" are tolerated; any other message counts as a
            ' failure to save.
            Assert.Empty(d.Messages.Where(Function(m) Not m.StartsWith("Allow")))
            ' The new contract is found as the first row holding the customer in one of its cells,
            ' and its id is read from the row's Tag.
            Dim id As String = c.LV1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(s) s.Text = cust)).Tag
            c.Close()
            Return id
        End Using
    End Function

    ''' <summary>
    ''' Adds a contract, then enters one whose values overlap it and picks the customer only after
    ''' every value is set. The overlap must still be caught, with Save turned off.
    ''' </summary>
    <Fact>
    Public Sub F2_ContractWhoseCustomerIsPickedLastIsCheckedForOverlap()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        AddContract(cust, "500")
        Using d As New Dialogs()
            d.OnForm(GetType(frmCustomer)) = PickCustomer(d, cust)
            Dim c As New frmContracts()
            c.Show()
            c.btnAdd.PerformClick()
            c.cmbConfig.SelectedIndex = 0
            c.tDoor.Text = "30"
            c.tOpen.Text = "36.5"
            If c.tRtn.Visible Then c.tRtn.Text = "24"
            c.tHeight.Text = "72"
            c.cmbColor.SelectedIndex = 0
            c.cmbGlass.SelectedIndex = 0
            c.tPlus.Text = "1"
            c.tMinus.Text = "1"
            c.tPrice.Text = "600"
            ' The customer is chosen last, so the overlap check has to run when it is picked and
            ' not only when the values change.
            c.btnSelect.PerformClick()
            ' 35.5 to 37.5 meets the 35 to 37 of the contract already there.
            Assert.False(c.btnSave.Enabled)
            Assert.StartsWith("Values overlap an existing Contract", c.lblOverlap.Text)
            c.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Changes a contract's price, copies it twice (once refused as a duplicate, once to a new
    ''' height), deletes the copy, exports, and opens the customer's contract change report.
    ''' </summary>
    <Fact>
    Public Sub F2_ContractsAddChangeCopyDeleteExportAndReport()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        Dim id As String = AddContract(cust, "500")
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim main = OpenMain()
            Dim failures As New List(Of Exception)
            ' The contracts window opens with ShowDialog from the main menu, so all of its steps
            ' run inside InForm.
            InForm(Of frmContracts)(d, failures, Sub(c)
                                                  ' Rows are matched on the contract id kept in their
                                                  ' Tag; Nothing means no row has that id.
                                                  Dim find = Function(tag As String) c.LV1.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) CStr(i.Tag) = tag)
                                                  ' Change the price.
                                                  find(id).Selected = True
                                                  ' Loads the selected contract into the entry boxes
                                                  ' for editing, as a selection by the user would.
                                                  c.viewItem()
                                                  c.tPrice.Text = "550"
                                                  c.btnSave.PerformClick()
                                                  ' The stored price is read back from index 13 of the
                                                  ' contract's data.
                                                  Assert.Equal("550", CStr(dbl(dbGetContracts(CInt(id))(13))))
                                                  ' Copy to another height; the same values again are refused.
                                                  c.btnCopy.PerformClick()
                                                  c.btnSave.PerformClick()
                                                  ' The refusal may come as a message box or as the
                                                  ' overlap label's text, so both are searched and
                                                  ' empty texts are left out.
                                                  Assert.Contains("Contract Not Saved. A contract with these conditions already exist", d.Messages.Concat({c.lblOverlap.Text}).Where(Function(m) m <> ""))
                                                  c.btnCopy.PerformClick()
                                                  c.tHeight.Text = "80"
                                                  c.btnSave.PerformClick()
                                                  ' Both the original and the copy must now be listed
                                                  ' for the customer.
                                                  Dim copies = c.LV1.Items.Cast(Of ListViewItem).Where(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(s) s.Text = cust)).ToList()
                                                  Assert.Equal(2, copies.Count)
                                                  Dim copyId As String = copies.First(Function(i) CStr(i.Tag) <> id).Tag
                                                  ' Delete the copy.
                                                  c.btnCancel.PerformClick()
                                                  find(copyId).Selected = True
                                                  c.mnuDelete.PerformClick()
                                                  Assert.Null(find(copyId))
                                                  ' Export and the change report of the customer.
                                                  Dim csv As String = ReadCsv("Contracts Report", Sub() c.btnExport.PerformClick())
                                                  Assert.Contains(cust, csv)
                                                  CloseReports()
                                                  ' The customer's account is put in the Tag of tCust,
                                                  ' which the change report reads when it opens.
                                                  c.tCust.Tag = cust
                                                  Raise(c.lblCustContractChg, "OnDoubleClick")
                                                  Dim rpt = Report()
                                                  ' The change log keeps the price edit from 500 to
                                                  ' 550 made above.
                                                  Assert.True(Rows(rpt.LV1).Any(Function(r) r.Contains("Price Changed from $500 to $550")))
                                                  rpt.Close()
                                                  c.Close()
                                              End Sub)
            main.mnuContracts.PerformClick()
            Rethrow(failures)
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>Sets a customer part price through frmCustomerPriceMaintenance as frmMain opens it.</summary>
    Private Shared Sub SetCustomerPrice(cust As String, part As String, price As String)
        ' Opens its own main window and Dialogs, so it can run before a test's own Using block;
        ' the price window opens with ShowDialog from the menu, hence InForm.
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim main = OpenMain()
            ' Answers the frmCustomer picker if one opens while the price window is driven.
            d.OnForm(GetType(frmCustomer)) = PickCustomer(d, cust)
            Dim failures As New List(Of Exception)
            InForm(Of frmCustomerPriceMaintenance)(d, failures, Sub(p)
                                                                 p.cmbParts.Text = part
                                                                 p.txtCustPrice.Text = price
                                                                 p.btnAddPricing.PerformClick()
                                                                 p.Close()
                                                             End Sub)
            main.mnuCustPrice.PerformClick()
            Rethrow(failures)
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Sets a price, checks it in the data, then reopens the price window for that customer. Two
    ''' refused adds, a delete, and a history report must show both the set and the removal.
    ''' </summary>
    <Fact>
    Public Sub F3_CustomerPartPricesAddAndDeleteWithTheChangeLog()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        Dim part As String = NewPart()
        SetCustomerPrice(cust, part, "12.5")
        Assert.Contains(dbCustPrice().Cast(Of String)().ToList(), Function(v) v = part)
        CloseReports()
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            ' Opened directly with the customer set, so no picker is needed and the list shows
            ' that customer's prices at once.
            Dim p As New frmCustomerPriceMaintenance With {.cust = cust, .custName = "Test"}
            p.Show()
            Assert.Equal(part, p.LV1.Items(0).Text)
            p.btnAddPricing.PerformClick()
            p.cmbParts.Text = part
            p.btnAddPricing.PerformClick()
            ' The first add had no part chosen; the second had the part but no price.
            Assert.Equal({"Please select a part", "Please enter pricing for the selected part"}, d.Messages.ToArray())
            p.LV1.Items(0).Selected = True
            p.BtnDeletePrice.PerformClick()
            Assert.Equal(0, p.LV1.Items.Count)
            Raise(p.lblPricingHistoryReport, "OnDoubleClick")
            Dim rpt = Report()
            Assert.True(Rows(rpt.LV1).Any(Function(r) r.Contains("Pricing for " & part & " set to 12.5")))
            Assert.True(Rows(rpt.LV1).Any(Function(r) r.Contains("Pricing of 12.5 for " & part & " removed")))
            rpt.Close()
            p.Close()
        End Using
    End Sub

    ''' <summary>Adds a part through frmPartsMaintenance; returns its item ID.</summary>
    Private Shared Function NewPart() As String
        ' A unique item ID in upper case.
        Dim item As String = Unique("P-").ToUpper
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim pm As New frmPartsMaintenance()
            pm.Show()
            FillPart(pm, item)
            pm.btnSave.PerformClick()
            pm.Close()
            ' Confirmations that start with "Are you sure" are tolerated; any other message means
            ' the part was not added cleanly.
            Assert.Empty(d.Messages.Where(Function(m) Not m.StartsWith("Are you sure")))
        End Using
        Return item
    End Function

    Private Shared Sub FillPart(pm As frmPartsMaintenance, item As String)
        ' Reset clears any loaded part first, so Save treats the entry as new.
        pm.btnReset.PerformClick()
        pm.txtItemID.Text = item
        pm.txtDesc.Text = "Test part " & item
        pm.txtOldDesc.Text = "Old " & item
        pm.cmbUOM.SelectedIndex = 0
        ' 9.75 is the starting price that later tests expect in the data and in the change log.
        pm.txtPrice.Text = "9.75"
        ' The cost box is shown to programmers only; its value is still checked.
        pm.txtCost.Text = "0"
        ' A random internal ID from 1000 to 99999, exclusive at the top.
        pm.txtInternalID.Text = CStr(New Random().Next(1000, 99999))
        pm.txtWeight.Text = "1"
        pm.cmbCategory.SelectedIndex = 4
        pm.cmbColor.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Drives the parts window from the main menu: a price change, a refused duplicate, a refused
    ''' empty entry, a copy, an export, a delete, and the part's change log.
    ''' </summary>
    <Fact>
    Public Sub F4_PartsAddChangeCopyDeleteAndExportWithTheChangeLog()
        Session.SignInAdmin()
        Dim item As String = NewPart()
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim main = OpenMain()
            Dim failures As New List(Of Exception)
            InForm(Of frmPartsMaintenance)(d, failures, Sub(pm)
                                                         pm.txtSearch.Text = item
                                                         ' The search runs on text change; waiting for one
                                                         ' row keeps the selection below from landing on an
                                                         ' older list.
                                                         Dialogs.WaitFor(Function() pm.LV1.Items.Count = 1)
                                                         ' Change the price.
                                                         pm.LV1.Items(0).Selected = True
                                                         Raise(pm.LV1, "OnDoubleClick")
                                                         pm.txtPrice.Text = "11.25"
                                                         pm.btnSave.PerformClick()
                                                         ' The price is read back from index 4 of the part
                                                         ' data.
                                                         Assert.Equal(11.25, dbl(dbGetPartinfo(item)(4)))
                                                         ' Add again: the duplicate gets its message.
                                                         d.Reply = DialogResult.No
                                                         FillPart(pm, item)
                                                         pm.btnSave.PerformClick()
                                                         Assert.Contains(d.Messages, Function(m) m.StartsWith("Item ID already exists"))
                                                         ' An empty entry gets its message.
                                                         pm.btnReset.PerformClick()
                                                         pm.btnSave.PerformClick()
                                                         Assert.Equal("Item ID is required", d.Messages.Last())
                                                         d.Reply = DialogResult.Yes
                                                         ' Copy to a new item; Reset first, so that Save inserts the copy.
                                                         pm.btnReset.PerformClick()
                                                         pm.txtSearch.Text = item
                                                         ' The part is found again after Reset, because the
                                                         ' copy is made from a selected row.
                                                         Dialogs.WaitFor(Function() pm.LV1.Items.Count = 1)
                                                         pm.LV1.Items(0).Selected = True
                                                         pm.mnuCopy.PerformClick()
                                                         pm.txtItemID.Text = item & "C"
                                                         pm.btnSave.PerformClick()
                                                         ' The copy keeps the 11.25 price of its source.
                                                         Assert.Equal("11.25", CStr(dbl(dbGetPartinfo(item & "C")(4))))
                                                         ' Export without the original-ID column.
                                                         pm.txtSearch.Text = item
                                                         ' The search for the item ID now matches both the
                                                         ' part and its copy.
                                                         Dialogs.WaitFor(Function() pm.LV1.Items.Count = 2)
                                                         ' No is the answer for the export's question, and
                                                         ' Yes is set back right after.
                                                         d.Reply = DialogResult.No
                                                         Dim csv As String = ReadCsv("Heavy Parts", Sub() pm.btnExport.PerformClick())
                                                         d.Reply = DialogResult.Yes
                                                         Assert.Contains(item & "C", csv)
                                                         ' Delete the copy.
                                                         pm.LV1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = item & "C").Selected = True
                                                         pm.mnuDelete.PerformClick()
                                                         ' A deleted part gives Nothing at index 0 of its
                                                         ' data.
                                                         Assert.Null(dbGetPartinfo(item & "C")(0))
                                                         ' The part's change log.
                                                         CloseReports()
                                                         pm.btnReset.PerformClick()
                                                         pm.txtSearch.Text = item
                                                         Dialogs.WaitFor(Function() pm.LV1.Items.Count = 1)
                                                         pm.LV1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = item).Selected = True
                                                         Raise(pm.LV1, "OnDoubleClick")
                                                         Raise(pm.lblPartHistoryReport, "OnDoubleClick")
                                                         Dim rpt = Report()
                                                         Dim log = Rows(rpt.LV1)
                                                         Assert.Contains(log, Function(r) r.Contains("New part Added"))
                                                         ' The log holds the add, the price change from 9.75
                                                         ' to 11.25, and the copy, each checked in turn.
                                                         Assert.Contains(log, Function(r) r.Contains("Price changed from 9.75 to 11.25"))
                                                         Assert.Contains(log, Function(r) r.Contains(item & "C copied from " & item))
                                                         rpt.Close()
                                                         pm.Close()
                                                     End Sub)
            main.mnuParts.PerformClick()
            Rethrow(failures)
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Exports a part, edits the export into an import file, and imports it. One line updates the
    ''' part, one adds a new part, one lacks its description and is reported; a line of only commas
    ''' does not count as an error.
    ''' </summary>
    <Fact>
    Public Sub F4_ImportCsvUpdatesAndAddsPartsAndReportsAnIncompleteLine()
        Session.SignInAdmin()
        Dim item As String = NewPart()
        Dim file As String = tmpPath & Unique("Import") & ".csv"
        Using d As New Dialogs()
            d.Reply = DialogResult.No
            ' The open-file dialog: the path typed into its file name box, then Open.
            d.OnForm(GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic)) =
                Sub(f)
                    ' The dialog's file name box is its only drop-down combo box; the path is
                    ' typed there and the accept button pressed.
                    f.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                    f.AcceptButton.PerformClick()
                End Sub
            Dim main = OpenMain()
            Dim failures As New List(Of Exception)
            InForm(Of frmPartsMaintenance)(d, failures, Sub(pm)
                                                         pm.txtSearch.Text = item
                                                         Dialogs.WaitFor(Function() pm.LV1.Items.Count = 1)
                                                         ' The export, edited: a new price, a new part, a line without its description, an empty line.
                                                         Dim lines = ReadCsv("Heavy Parts", Sub() pm.btnExport.PerformClick()).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                                                         ' lines(0) is the header and lines(1) the exported
                                                         ' part, whose fields are split on commas.
                                                         Dim row = lines(1).Split(","c)
                                                         ' Index 4 holds the price, the same index
                                                         ' dbGetPartinfo is read at below.
                                                         row(4) = "12.5"
                                                         Dim changedRow As String = String.Join(",", row)
                                                         row(0) = item & "N"
                                                         Dim newRow As String = String.Join(",", row)
                                                         row(0) = item & "E" : row(1) = ""
                                                         ' The last line is 17 commas, which make 18 empty
                                                         ' fields.
                                                         IO.File.WriteAllLines(file, {lines(0), changedRow, newRow, String.Join(",", row), New String(","c, 17)})
                                                         pm.btnImport.PerformClick()
                                                         pm.Close()
                                                     End Sub)
            main.mnuParts.PerformClick()
            Rethrow(failures)
            CloseMain(main)
            ' Skip(1) leaves out the first message; the next two are the missing-field report and
            ' the summary of 1 updated, 1 inserted and 1 error.
            Assert.Equal({"The following fields are missing from Line item 4: " & vbNewLine & vbNewLine & "Desc " & vbNewLine,
                          String.Format("CSV Data Successfully imported to Heavy Parts Table.{0}{0}1 records updated{0}{0}1 records inserted{0}{0}1 Encountered Errors and could not be read", vbNewLine)},
                         d.Messages.Skip(1).ToArray())
        End Using
        Assert.Equal(12.5, dbl(dbGetPartinfo(item)(4)))
        Dim added() As String = dbGetPartinfo(item & "N")
        ' The new part takes its description and price from the edited line.
        Assert.Equal({item & "N", "Test part " & item, "12.5"}, {added(0), added(1), CStr(dbl(added(4)))})
        Assert.Null(dbGetPartinfo(item & "E")(0))
        Dim log = dbPartChangeReport("CSV Data imported to Heavy Parts Table")
        ' The newest entry of the import change log is its last row, and column 2 holds the
        ' summary counts.
        Assert.Equal("1 records updated, 1 records inserted, 1 Encountered Errors and could not be read", log(log.GetUpperBound(0), 2))
    End Sub

    ''' <summary>Opens a part in frmPartsMaintenance from its search, as a double click on its row does.</summary>
    Private Shared Sub OpenPart(pm As frmPartsMaintenance, item As String)
        pm.txtSearch.Text = item
        ' The wait holds until the only row is this item, because the search matches on prefixes
        ' and could also list copies such as the item with "C" added.
        Dialogs.WaitFor(Function() pm.LV1.Items.Count = 1 AndAlso pm.LV1.Items(0).Text = item)
        pm.LV1.Items(0).Selected = True
        Raise(pm.LV1, "OnDoubleClick")
    End Sub

    ''' <summary>
    ''' Changes the UOM value of an opened part and checks that 12 is stored at index 9 of its data.
    ''' </summary>
    <Fact>
    Public Sub F4_EditedUomValueIsSaved()
        Session.SignInAdmin()
        Dim item As String = NewPart()
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim pm As New frmPartsMaintenance()
            pm.Show()
            OpenPart(pm, item)
            pm.txtUOMVal.Text = "12"
            pm.btnSave.PerformClick()
            pm.Close()
        End Using
        Assert.Equal(12.0, dbl(dbGetPartinfo(item)(9)))
    End Sub

    ''' <summary>
    ''' Copies one part without saving, then opens and changes another. Only the second part must
    ''' change; the first keeps its 9.75.
    ''' </summary>
    <Fact>
    Public Sub F4_PartOpenedAfterACopyIsTheOneSaved()
        Session.SignInAdmin()
        Dim first As String = NewPart()
        Dim second As String = NewPart()
        Using d As New Dialogs()
            d.Reply = DialogResult.Yes
            Dim pm As New frmPartsMaintenance()
            pm.Show()
            ' The first part opened and copied, the copy left unsaved; then the second opened and changed.
            OpenPart(pm, first)
            pm.mnuCopy.PerformClick()
            OpenPart(pm, second)
            pm.txtPrice.Text = "12.5"
            pm.btnSave.PerformClick()
            pm.Close()
        End Using
        Assert.Equal(9.75, dbl(dbGetPartinfo(first)(4)))
        Assert.Equal(12.5, dbl(dbGetPartinfo(second)(4)))
    End Sub
#End Region

End Class
