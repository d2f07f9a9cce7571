Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL
Imports QE_Creator.com.netsuite.webservices

''' <summary>C. Orders and NetSuite: a Gulf configuration saved through frmGulf, ordered and followed up.</summary>
Public Class OrderTests

    ''' <summary>From frmGulf's Submit, fills frmSalesOrder and presses Import; returns the form's log text.</summary>
    Private Shared Function SubmitOrder(d As Dialogs, g As frmGulf) As String
        Dim log As String = ""
        Drive(d, GetType(frmSalesOrder), Sub() g.mnuSubmit.PerformClick(), Function(f) DirectCast(f, frmSalesOrder).TextBox1.Text <> "",
              Sub(f)
                  Dim so = DirectCast(f, frmSalesOrder)
                  so.cmbOrderType1.SelectedItem = "Standard Gulf Series"
                  so.btnImport.PerformClick()
                  log = so.TextBox1.Text
              End Sub)
        Return log
    End Function

    ''' <summary>
    ''' Answers the InputBoxes the program opens with text: under Mono the runtime builds one as a plain Form (a label,
    ''' a TextBox, OK and Cancel), so Dialogs finds it by that exact type.
    ''' </summary>
    Private Shared Sub AnswerInputBox(d As Dialogs, text As String)
        d.OnForm(GetType(Form)) = Sub(f)
                                      AllControls(f).OfType(Of TextBox)().Single().Text = text
                                      AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                  End Sub
    End Sub

    ''' <summary>A mouse click on a label (OnClick raises its Click handlers).</summary>
    Private Shared Sub ClickLabel(l As Label)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {EventArgs.Empty})
    End Sub

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>A Gulf configuration of a new customer, ordered through frmGulf's Submit and frmSalesOrder.</summary>
    Private Shared Function OrderedGulf(d As Dialogs, main As frmMain, cust As String) As Long
        Dim serial = NewGulf(d, main, Session.Unique("PO"))
        d.Reply = DialogResult.Yes
        OnGulf(d, serial, Sub(g) SubmitOrder(d, g))
        Assert.Equal(CStr(CInt(ConfigStatus.Ordered)), dbConfig(serial)(ConfigData.Status))
        Return serial
    End Function

    Private Shared Function NsGet(type As RecordType, id As String) As ReadResponse
        mSalesOrder.OpenNS()
        mSalesOrder.LoginNetSuite()
        Dim service As Object = mSalesOrder.myService
        Return service.get(mSalesOrder.refRecord(id, type))
    End Function

    Private Shared Function Column(rows(,) As String, col As Integer) As List(Of String)
        Return Enumerable.Range(0, rows.GetLength(0)).Select(Function(r) rows(r, col)).ToList()
    End Function

    <Fact>
    Public Sub C1_OrderIsValidatedAndAMissingItemRefused()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial = NewGulf(d, main, Session.Unique("PO"))
            SerialNum = serial
            Dim colors As New ComboBox : colors.Items.AddRange({"Chrome", "Brushed Nickel"})
            Dim glass As New ComboBox : glass.Items.AddRange({"Clear", "Rain"})
            Dim doors As New ComboBox : doors.Items.AddRange({"Hinged", "Pivot"})
            For Each withGlass In {False, True}
                Dim v As New frmNewValidation With {.validCustomerNum = cust, .validCustomerName = dbCustomerName(cust),
                    .validDW = 24, .validOW = 48, .validUH = 70, .validDH = 70, .validHWColor = "Chrome", .validGlassColor = "Clear",
                    .validDoorType = "Hinged", .hardwareColors = colors.Items, .glassColors = glass.Items, .doorTypes = doors.Items}
                v.Show()
                v.txtDW.Text = "24" : v.txtTotal.Text = "48" : v.txtUH.Text = "70" : v.txtDH.Text = "70"
                v.cmbColor.SelectedItem = "Chrome" : v.cmbOpt1.SelectedItem = "Hinged"
                If withGlass Then v.cmbGlass.SelectedItem = "Clear"
                v.btnSubmit.PerformClick()
                Assert.False(v.Visible)
                If Not withGlass Then Assert.False(ValidationStatus())
            Next
            Assert.Equal("Validation does not match original order. 1 incorrect fields." & vbCrLf & vbCrLf & "Please review and re-enter validation.", d.Messages(d.Messages.Count - 2))
            Assert.Equal("Validation successful!", d.Messages.Last())
            Assert.True(ValidationStatus())
            Assert.Contains("Order Validation", Column(dbScans(serial), 1))
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>
    ''' frmOrderValidation reads the Pacific configuration that is open (nothing in the program opens it): shown over a
    ''' new frmPacific, Submit with an item unchecked is refused with its message, then all four checked log the validation.
    ''' </summary>
    <Fact>
    Public Sub C1_OrderValidationChecklistRefusesAnUncheckedItem()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial As Long, boxes As New List(Of CheckBox), stillOpen As Boolean
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmPacific), Sub() main.mnuPacific.PerformClick(), Function(f) DirectCast(f, frmPacific).tCust1.Text <> "",
                  Sub(f)
                      serial = SerialNum
                      Using v As New frmOrderValidation()
                          Drive(d, GetType(frmOrderValidation), Sub() v.ShowDialog(), Function(x) True,
                                Sub(x)
                                    boxes.AddRange({v.ckFab, v.ckUnit, v.ckHardware, v.ckNORREVO}.Where(Function(c) c.Enabled))
                                    For Each c In boxes : c.Checked = c IsNot boxes.Last() : Next
                                    v.btnSubmit.PerformClick()
                                    stillOpen = v.Visible
                                    boxes.Last().Checked = True
                                    v.btnSubmit.PerformClick()
                                End Sub)
                      End Using
                  End Sub)
            Assert.NotEmpty(boxes)
            Assert.True(stillOpen)
            Assert.Contains("Please check all four boxes to submit validation", d.Messages)
            ' The new configuration was closed unsaved, so the scan log alone holds the validation.
            Assert.Contains("Validation confirmed", Column(dbScans(serial), 3))
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C2_SavedConfigurationBecomesNetSuiteSalesOrder()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial = OrderedGulf(d, main, cust)
            Dim cfg = dbConfig(serial)
            Assert.Contains("Sales order import completed successfully !", d.Messages)
            Dim so = NsGet(RecordType.salesOrder, cfg(ConfigData.soInternalId))
            Assert.True(so.status.isSuccess)
            Assert.Equal(cfg(ConfigData.soNumber), CType(so.record, SalesOrder).tranId)
            Assert.Equal(cust, CType(so.record, SalesOrder).entity.internalId)
            Dim log = dbTransactions(serial)
            Dim kinds = Column(log, 2)
            Assert.Equal(1, kinds.Where(Function(k) k = "S").Count())
            Assert.Contains("A", kinds) : Assert.Contains("W", kinds) : Assert.Contains("T", kinds)
            For r = 0 To log.GetUpperBound(0)
                Dim type = If(log(r, 2) = "A", RecordType.assemblyItem, If(log(r, 2) = "W", RecordType.workOrder, If(log(r, 2) = "T", RecordType.transferOrder, RecordType.salesOrder)))
                Assert.True(NsGet(type, log(r, 5)).status.isSuccess, log(r, 1))
            Next
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>A NetSuite customer with no default shipping address is read as frmSalesOrder opens; its stored address stays.</summary>
    <Fact>
    Public Sub C2_CustomerWithoutShippingAddressIsRead()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True, shipping:=False)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial = NewGulf(d, main, Session.Unique("PO"))
            Dim shown As String = ""
            OnGulf(d, serial, Sub(g) Drive(d, GetType(frmSalesOrder), Sub() g.mnuSubmit.PerformClick(), Function(f) DirectCast(f, frmSalesOrder).TextBox1.Text <> "",
                                           Sub(f) shown = DirectCast(f, frmSalesOrder).TextBox1.Text))
            Assert.StartsWith("InternalId= " & cust, shown)
            Assert.Equal("100 MAIN ST", dbCustDefaultAddress(cust)(3))
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C2_RepeatedPoIsQueriedAndNetSuiteRefusalShown()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim first = dbConfig(OrderedGulf(d, main, cust))
            ' The same PO again for this customer: the duplicate warning, answered Cancel, stops the import.
            Dim again = NewGulf(d, main, first(ConfigData.POnumber))
            OnGulf(d, again, Sub(g) Drive(d, GetType(frmSalesOrder), Sub() g.mnuSubmit.PerformClick(), Function(f) DirectCast(f, frmSalesOrder).TextBox1.Text <> "",
                                          Sub(f)
                                              Dim so = DirectCast(f, frmSalesOrder)
                                              so.cmbOrderType1.SelectedItem = "Standard Gulf Series"
                                              d.Reply = DialogResult.Cancel
                                              so.btnImport.PerformClick()
                                          End Sub))
            Dim warning = "A recent PO already exists for this customer on : " & vbCrLf & "Sales Order : " & first(ConfigData.soNumber) & vbCrLf
            Assert.Contains(d.Messages, Function(m) m.StartsWith(warning))
            Assert.NotEqual(CStr(CInt(ConfigStatus.Ordered)), dbConfig(again)(ConfigData.Status))
            Assert.Empty(dbTransactions(again))
            ' A customer that NetSuite does not hold: the form shows NetSuite's refusal.
            Dim missing = CStr(900000000 + New Random().Next(99999999))
            Dim v = Enumerable.Repeat("", 22).ToArray()
            v(0) = missing : v(1) = Session.Unique("Cust") : v(2) = "Test Co" : v(3) = MyUser(UserData.Location) : v(4) = "MTWRF"
            v(8) = "1" : v(9) = "1" : v(10) = "1" : v(16) = "0" : v(20) = "0"
            dbInsertCustomer(v)
            dbInsertCustomerAddress({missing, "7", "1", "100 MAIN ST", "", "", "SARASOTA", "FL", "34236"})
            PickCustomer(d, missing)
            d.Reply = DialogResult.Yes
            Dim orphan = NewGulf(d, main, Session.Unique("PO"))
            Dim shown As String = ""
            OnGulf(d, orphan, Sub(g) Drive(d, GetType(frmSalesOrder), Sub() g.mnuSubmit.PerformClick(), Function(f) DirectCast(f, frmSalesOrder).TextBox1.Text <> "",
                                           Sub(f) shown = DirectCast(f, frmSalesOrder).TextBox1.Text))
            Assert.Contains("[Code=" & CInt(StatusDetailCodeType.RCRD_DSNT_EXIST) & "] That record does not exist.", shown)
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C3_TwoConfigurationsGoOnOneSalesOrder()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim po = Session.Unique("PO")
            Dim serials = {NewGulf(d, main, po), NewGulf(d, main, po)}
            AnswerInputBox(d, serials(0) & ", " & serials(1))
            d.Reply = DialogResult.OK
            Drive(d, GetType(frmMultiConfigOrder), Sub() main.mnuMultiOrder.PerformClick(), Function(f) True,
                  Sub(f)
                      Dim m = DirectCast(f, frmMultiConfigOrder)
                      Assert.Equal(2, m.LV1.Items.Count)
                      Drive(d, GetType(frmMultiSalesOrder), Sub() m.btnSubmit.PerformClick(), Function(s) DirectCast(s, frmMultiSalesOrder).cmbShipTo.SelectedIndex = 0,
                            Sub(s)
                                Dim so = DirectCast(s, frmMultiSalesOrder)
                                so.cmbOrderType1.SelectedItem = "Standard Gulf Series"
                                so.btnImport.PerformClick()
                            End Sub)
                  End Sub)
            Assert.Contains("Sales order import completed successfully !", d.Messages)
            Dim cfg = serials.Select(Function(s) dbConfig(s)).ToArray()
            Assert.All(cfg, Sub(c) Assert.Equal(CStr(CInt(ConfigStatus.Ordered)), c(ConfigData.Status)))
            Assert.NotEqual("", cfg(0)(ConfigData.soInternalId))
            Assert.Equal(cfg(0)(ConfigData.soInternalId), cfg(1)(ConfigData.soInternalId))
            Dim order = CType(NsGet(RecordType.salesOrder, cfg(0)(ConfigData.soInternalId)).record, SalesOrder)
            Assert.Equal(cfg(0)(ConfigData.soNumber), order.tranId)
            For Each c In cfg
                Dim assembly = Column(dbTransactions(c(ConfigData.ConfigID)), 5)
                Assert.Contains(order.itemList.item, Function(i) assembly.Contains(i.item.internalId))
            Next
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C3_OrderWithADeliveryDateOffTheCustomersDaysIsNotPushed()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim po = Session.Unique("PO")
            Dim serials = {NewGulf(d, main, po), NewGulf(d, main, po)}
            AnswerInputBox(d, serials(0) & ", " & serials(1))
            d.Reply = DialogResult.OK
            Drive(d, GetType(frmMultiConfigOrder), Sub() main.mnuMultiOrder.PerformClick(), Function(f) True,
                  Sub(f)
                      Drive(d, GetType(frmMultiSalesOrder), Sub() DirectCast(f, frmMultiConfigOrder).btnSubmit.PerformClick(), Function(s) DirectCast(s, frmMultiSalesOrder).cmbShipTo.SelectedIndex = 0,
                            Sub(s)
                                Dim so = DirectCast(s, frmMultiSalesOrder)
                                so.cmbOrderType1.SelectedItem = "Standard Gulf Series"
                                ' The customer takes deliveries Monday to Friday; the user picks the Saturday.
                                so.dtETA.Value = so.dtETA.Value.AddDays(DayOfWeek.Saturday - so.dtETA.Value.DayOfWeek)
                                so.btnImport.PerformClick()
                            End Sub)
                  End Sub)
            Assert.Contains("Estimated Delivery date is Not on a day delivered to Customer", d.Messages)
            Assert.All(serials, Sub(s) Assert.NotEqual(CStr(CInt(ConfigStatus.Ordered)), dbConfig(s)(ConfigData.Status)))
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C4_CancelAfterOrderClosesNetSuiteTransactionsAndWritesTheNotice()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial = OrderedGulf(d, main, cust)
            Dim cfg = dbConfig(serial)
            Dim log = dbTransactions(serial)
            ' The ordered configuration opened in frmGulf: Revise Date, answered Cancel, opens frmCancelAfterOrder.
            Dim complete As Boolean
            d.Reply = DialogResult.Cancel
            OnGulf(d, serial, Sub(g) Drive(d, GetType(frmCancelAfterOrder), Sub() g.btnReviseDate.PerformClick(), Function(f) True,
                                           Sub(f)
                                               Dim cancel = DirectCast(f, frmCancelAfterOrder)
                                               Assert.Equal(log.GetLength(0), cancel.LV1.Items.Count)
                                               cancel.txtReason.Text = "cancel: customer changed mind"
                                               d.Reply = DialogResult.Yes
                                               cancel.btnCancel.PerformClick()
                                               complete = cancel.complete
                                           End Sub))
            Assert.True(complete)
            Assert.Equal(CStr(CInt(ConfigStatus.CancelledAfterOrder)), dbConfig(serial)(ConfigData.Status))
            Dim so = CType(NsGet(RecordType.salesOrder, cfg(ConfigData.soInternalId)).record, SalesOrder)
            Assert.True(so.itemList.item.All(Function(i) i.isClosed))
            For r = 0 To log.GetUpperBound(0)
                If log(r, 2) = "W" Then Assert.Equal(WorkOrderOrderStatus._cancelled, CType(NsGet(RecordType.workOrder, log(r, 5)).record, WorkOrder).orderStatus)
            Next
            Assert.Contains("Cancel After Order", Column(dbScans(serial), 3))
            Dim outbox = IO.Path.Combine(IO.Path.GetTempPath(), "QE_Outbox")
            Assert.NotEmpty(IO.Directory.GetDirectories(outbox, "*TID : " & cfg(ConfigData.trackingId) & " Canceled After Ordered"))
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C5_ShipDateIsRevised()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial = OrderedGulf(d, main, cust)
            Dim newDate = CDate(dbConfig(serial)(ConfigData.shipDt)).AddDays(7)
            ' The ordered configuration opened in frmGulf offers the admin Revise Date; Yes opens frmReviseDate.
            d.Reply = DialogResult.Yes
            OnGulf(d, serial, Sub(g) Drive(d, GetType(frmReviseDate), Sub() g.btnReviseDate.PerformClick(), Function(f) True,
                                           Sub(f)
                                               Dim r = DirectCast(f, frmReviseDate)
                                               r.dtETA.Value = newDate
                                               r.btnSave.PerformClick()
                                           End Sub))
            Assert.Contains("Changes Complete", d.Messages)
            Assert.Equal(newDate.Date, CDate(dbConfig(serial)(ConfigData.shipDt)).Date)
            Assert.Contains("Due Date Change", Column(dbScans(serial), 1))
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C6_TransactionsAssemblyStatusAndScanHistoryAreShown()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial = OrderedGulf(d, main, cust)
            Dim trans As New List(Of String), scans As New List(Of String), assemblies As Integer
            OnGulf(d, serial, Sub(g)
                                  Drive(d, GetType(frmAssemblyStatus), Sub() g.btnTransaction.PerformClick(), Function(f) True,
                                        Sub(f)
                                            Dim a = DirectCast(f, frmAssemblyStatus)
                                            assemblies = a.LV1.Items.Count
                                            Drive(d, GetType(frmTransLog), Sub() ClickLabel(a.rptTrnLog), Function(t) True,
                                                  Sub(t) trans.AddRange(DirectCast(t, frmTransLog).lv1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text)))
                                            Drive(d, GetType(frmScanLog), Sub() ClickLabel(a.rptScnLog), Function(t) True,
                                                  Sub(t) scans.AddRange(DirectCast(t, frmScanLog).lv1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text)))
                                        End Sub)
                              End Sub)
            Assert.Equal(Column(dbTransactions(serial), 2), trans)
            Assert.True(assemblies > 0)
            Assert.Equal(Column(dbScans(serial), 3), scans)
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub C7_StatusIsChangedByHandAndProofOfDeliveryShown()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Dim serial = OrderedGulf(d, main, cust)
            ' As frmMain's Status Change and Proof of Delivery do once askSerial has the serial.
            SerialNum = CInt(serial) : MyOrder = dbConfig(serial)
            Using change As New frmStatusChange()
                Drive(d, GetType(frmStatusChange), Sub() change.ShowDialog(), Function(f) True, Sub(f) change.btnDeliver.PerformClick())
            End Using
            Dim cfg = dbConfig(serial)
            Assert.Equal(CStr(CInt(ConfigStatus.Delivered)), cfg(ConfigData.Status))
            Assert.NotEqual("", cfg(ConfigData.shipped))
            Dim title As String = ""
            Using pod As New frmPOD With {.serial = CStr(serial)}
                Drive(d, GetType(frmPOD), Sub() pod.ShowDialog(), Function(f) True, Sub(f) title = f.Text)
            End Using
            Assert.EndsWith(" for " & serial, title)
            main.Close()
            Application.DoEvents()
        End Using
    End Sub

End Class
