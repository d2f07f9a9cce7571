Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL
Imports QE_Creator.com.netsuite.webservices

''' <summary>What the configurator and order tests share: a customer to pick, forms driven from frmMain, the parts and hinge row a unit needs.</summary>
Module Configure

    ''' <summary>
    ''' A new customer of the administrator's branch, made through the program's own data function. When ordered is
    ''' set it is first added to NetSuite through the program's proxy (ids CustomerCanSubmit refuses are passed over),
    ''' its number is then the NetSuite internal id (frmSalesOrder sends it as the customer's RecordRef) and its
    ''' shipping address is kept too; without shipping NetSuite holds no default shipping address for it.
    ''' </summary>
    Friend Function NewCustomer(Optional ordered As Boolean = False, Optional email As String = "", Optional shipping As Boolean = True) As String
        Dim number As String = CStr(100000 + New Random().Next(800000))
        If ordered Then
            mSalesOrder.OpenNS()
            mSalesOrder.LoginNetSuite()
            Dim days As New MultiSelectCustomFieldRef With {.scriptId = "custentitycustom_deliverydays_kg",
                .value = {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday"}.Select(Function(n) New ListOrRecordRef With {.name = n}).ToArray()}
            Dim book As New CustomerAddressbook With {.defaultShipping = True, .defaultShippingSpecified = True, .internalId = "7",
                .addressbookAddress = New Address With {.addr1 = "100 MAIN ST", .addr2 = "", .city = "SARASOTA", .state = "FL", .zip = "34236"}}
            Do
                Dim c As New Customer With {.entityId = Session.Unique("Cust"), .isInactive = False, .isInactiveSpecified = True,
                    .creditHoldOverride = CustomerCreditHoldOverride._off, .creditHoldOverrideSpecified = True,
                    .creditLimit = 1000000, .creditLimitSpecified = True, .balance = 0, .balanceSpecified = True,
                    .customFieldList = {days}, .addressbookList = If(shipping, New CustomerAddressbookList With {.addressbook = {book}}, Nothing)}
                Dim service As Object = mSalesOrder.myService
                Dim r As WriteResponse = service.add(c)
                Assert.True(r.status.isSuccess)
                number = CType(r.baseRef, RecordRef).internalId
            Loop While Not CustomerCanSubmit({number})
        End If
        Dim val(21) As String
        For i = 0 To 21 : val(i) = "" : Next
        val(0) = number : val(1) = Session.Unique("Cust") : val(2) = "Test Co" : val(3) = MyUser(UserData.Location) : val(4) = "MTWRF"
        val(7) = email
        val(8) = "1" : val(9) = "1" : val(10) = "1" : val(16) = "0" : val(20) = "0"
        dbInsertCustomer(val)
        If ordered Then dbInsertCustomerAddress({number, "7", "1", "100 MAIN ST", "", "", "SARASOTA", "FL", "34236"})
        Return number
    End Function

    ''' <summary>
    ''' Opens a modal form through open (a menu item's click, openConfiguration ...) and runs script on it once its
    ''' Shown has finished (no modal window opened above it and ready says so), then closes it. Script runs from a
    ''' timer of its own, so Dialogs still answers the windows it opens, and may Drive a form of its own. Faults in
    ''' script or the form come back here.
    ''' </summary>
    ''' <summary>
    ''' Code of the form is still on the stack: the timers tick inside the loop of each dialog that its Shown opens, so
    ''' a dialog closed there is not yet the end of Shown.
    ''' </summary>
    Friend Function Running(f As Form) As Boolean
        Return New StackTrace().GetFrames().Any(Function(fr) fr.GetMethod()?.DeclaringType Is f.GetType())
    End Function

    Friend Sub Drive(d As Dialogs, formType As Type, open As Action, ready As Func(Of Form, Boolean), script As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim onThread As Threading.ThreadExceptionEventHandler = Sub(s, e) If failure Is Nothing Then failure = e.Exception
        AddHandler Application.ThreadException, onThread
        d.OnForm(formType) = Sub(f)
                                 Dim under = Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot f AndAlso x.Visible).ToList()
                                 Dim above = Function() Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot f AndAlso x.Visible AndAlso x.Modal AndAlso Not under.Contains(x)).ToList()
                                 Dim t As New Timer With {.Interval = 100}
                                 AddHandler t.Tick, Sub()
                                                        If above().Any() OrElse Running(f) Then Return
                                                        If failure Is Nothing AndAlso Not ready(f) Then Return
                                                        t.Stop()
                                                        Try
                                                            If failure Is Nothing Then script(f)
                                                        Catch ex As Exception
                                                            failure = ex
                                                        End Try
                                                        For Each x In above()
                                                            x.Dispose()
                                                        Next
                                                        d.Reply = DialogResult.Yes
                                                        For attempt = 1 To 2
                                                            Try
                                                                If f.Visible Then f.Close()
                                                            Catch ex As Exception
                                                                If failure Is Nothing Then failure = ex
                                                            End Try
                                                        Next
                                                        If f.Visible Then f.Dispose()
                                                    End Sub
                                 t.Start()
                             End Sub
        Try
            open()
        Finally
            RemoveHandler Application.ThreadException, onThread
            d.OnForm.Remove(formType)
        End Try
        If failure IsNot Nothing Then Console.WriteLine(String.Join(vbLf, d.Messages))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs open (which shows a form of type T modally) and, once ready holds and no other window has been open for a
    ''' few ticks, runs work on it from a timer of its own (so that the Dialogs timer answers the dialogs that work
    ''' opens), then closes it; a question on closing gets what work left in Dialogs.Reply.
    ''' </summary>
    Friend Sub DriveAlone(Of T As Form)(open As Action, ready As Func(Of T, Boolean), work As Action(Of T))
        Dim err As Exception = Nothing
        Dim poll As New Timer With {.Interval = 100}
        Dim calm As Integer
        AddHandler poll.Tick, Sub()
                                  Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                  If f Is Nothing OrElse Not f.Visible OrElse Application.OpenForms.Count > 2 OrElse Running(f) OrElse Not ready(f) Then
                                      calm = 0
                                      Return
                                  End If
                                  calm += 1
                                  If calm < 4 Then Return
                                  poll.Stop()
                                  Try
                                      work(f)
                                  Catch ex As Exception
                                      err = ex
                                  End Try
                                  If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                              End Sub
        poll.Start()
        open()
        poll.Dispose()
        If err IsNot Nothing Then Throw New Exception("in " & GetType(T).Name & ": " & err.ToString, err)
    End Sub

    ''' <summary>
    ''' A new Gulf configuration for the customer the picker chooses, filled and saved through frmGulf's own Save;
    ''' returns its serial. The parts its BOM names that the parts master lacks are added first through the program's
    ''' dbAddPart, as F4 does.
    ''' </summary>
    Friend Function NewGulf(d As Dialogs, main As frmMain, po As String, Optional builder As String = "Lot 7") As Long
        Dim serial As Long, help As String = ""
        For pass = 1 To 2
            Dim missing As New List(Of String)
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmGulf), Sub() main.mnuGulf.PerformClick(), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmGulf)
                      serial = SerialNum
                      g.tPO.Text = po : g.tBuilder.Text = builder
                      g.txtTotal.Text = "48" : g.txtDW.Text = "48" : g.txtDH.Text = "70"
                      g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbDoor.SelectedIndex = 0
                      help = g.txtHelp.Text
                      missing.AddRange(MissingParts(unitBOM))
                      If missing.Count = 0 Then g.btnSave.PerformClick()
                  End Sub)
            If missing.Count = 0 Then Exit For
            AddParts(missing.Distinct().ToArray())
        Next
        Assert.DoesNotContain("ERROR", help)
        Assert.Equal(CStr(serial), dbConfig(serial)(ConfigData.ConfigID))
        Return serial
    End Function

    ''' <summary>Opens the saved configuration in frmGulf (as frmSearch does) and runs script on it.</summary>
    Friend Sub OnGulf(d As Dialogs, serial As Long, script As Action(Of frmGulf))
        Drive(d, GetType(frmGulf), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
              Sub(f) script(DirectCast(f, frmGulf)))
    End Sub

    ''' <summary>Signs in and makes a customer when cust is empty, shows frmMain, and has the customer picker choose cust.</summary>
    Friend Function OpenMain(d As Dialogs, ByRef cust As String) As frmMain
        If cust = "" Then
            Session.SignInAdmin()
            cust = NewCustomer()
        End If
        Dim main As New frmMain()
        main.Show()
        PickCustomer(d, cust)
        Return main
    End Function

    ''' <summary>Has the customer picker choose cust (all branches, the exact row) and NORREVO's notice closed.</summary>
    Friend Sub PickCustomer(d As Dialogs, cust As String)
        d.OnForm(GetType(frmCustomer)) = Sub(f)
                                             Dim c = DirectCast(f, frmCustomer)
                                             c.cmbLoc.SelectedItem = "All"
                                             c.txtSearch.Text = cust
                                             ' The search also lists rows whose names hold the number.
                                             For Each i As ListViewItem In c.LV1.Items : i.Selected = (i.Text = cust) : Next
                                             c.btnOK.PerformClick()
                                         End Sub
        d.OnForm(GetType(frmNORREVO)) = Sub(f) DirectCast(f, frmNORREVO).btnNORREVOOk.PerformClick()
    End Sub

    ''' <summary>The parts the Pacific test unit uses, with list prices.</summary>
    Friend ReadOnly PacificParts As New Dictionary(Of String, Double) From {
        {"E-UCD38-S-144", 40}, {"E-HE-3/8-S", 12}, {"E-HSI-S", 9}, {"H-DWMB", 3}, {"V-38-B", 2}, {"HI-HDGTWSPS", 55},
        {"HA-8BTB-S", 35}, {"M-P-38DS", 6}, {"M-A-BA", 0.25}, {"M-S-ES", 0.1}, {"M-SB-18", 0.5},
        {"TG38CLT", 8}, {"T38EFP", 0.05}, {"T38NH", 4}, {"T38HS", 6}, {"T38OS", 10}}

    ''' <summary>
    ''' The hinge catalogue has no maintenance form in the program: a row goes in as the catalogue load would, by insert
    ''' (with @p for the prefix) on the program's own connection.
    ''' </summary>
    Friend Sub AddHinge(insert As String, prefix As String)
        Dim con As String = CStr(GetType(mDataSQL).GetMethod("sCon", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {Type.Missing}))
        Using c As New SqlClient.SqlConnection(con)
            c.Open()
            Using cmd As New SqlClient.SqlCommand(insert, c)
                cmd.Parameters.AddWithValue("@p", prefix)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Signs in; puts in the Pacific parts at their prices (dbAddPart / dbUpdatePart) and the hinge row the unit takes; returns a new customer with an e-mail address.</summary>
    Friend Function PacificSetup() As String
        Session.SignInAdmin()
        For Each kv In PacificParts
            ' Other tests may have added the same part at another price: the Pacific numbers need these.
            If dbGetPartinfo(kv.Key)(0) Is Nothing Then
                dbAddPart(kv.Key, kv.Key & " part", "", "EA", kv.Value, 0, "", "", "", 0, 1, "", 0, "", 0, 0, 0)
            Else
                dbUpdatePart(kv.Key, kv.Key, kv.Key & " part", "", "EA", kv.Value, 0, "", "", "", 0, 1, "", 0, "", 0, 0, 0)
            End If
        Next
        AddHinge("INSERT INTO tbl_hinges (prefix, name, type, duty, face, back, cutout, cutcode, SL) SELECT @p, 'Lincoln', 'Hinge', 'Heavy Duty', 'Square', 'Short Plate', 'Standard', 'A', 'X' WHERE NOT EXISTS (SELECT 1 FROM tbl_hinges WHERE prefix = @p)", "HI-HDLSQSP")
        Return NewCustomer(email:="buyer@example.com")
    End Function

    ''' <summary>Raises a control's protected On... event method, as a click or key would.</summary>
    Friend Sub Raise(c As Control, name As String, Optional e As EventArgs = Nothing)
        Dim m = GetType(Control).GetMethods(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).First(Function(x) x.Name = name AndAlso x.GetParameters().Length = 1)
        m.Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Types a value the way a user does: focus in, text, focus out.</summary>
    Friend Sub Enter(box As Control, value As String)
        Raise(box, "OnGotFocus")
        box.Text = value
        Raise(box, "OnLostFocus")
        Raise(box, "OnLeave")
    End Sub

    ''' <summary>A control or menu item of a form by its designer name.</summary>
    Friend Function Ctl(f As Form, name As String) As Object
        Return f.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>The Pacific test unit, in frmPacific or frmHeavy: 60 opening (or total), 28 x 72 door, a full inline panel on the right (frmAddPanel).</summary>
    Friend Sub BuildUnit(d As Dialogs, p As Form, Optional total As String = "60")
        d.OnForm(GetType(frmAddPanel)) = Sub(f)
                                             Dim a = CType(f, frmAddPanel)
                                             a.cmbPanels.SelectedItem = "Full Panel - Inline"
                                             a.btnSave.PerformClick()
                                         End Sub
        Ctl(p, "cmbColor").SelectedItem = "Silver"
        Ctl(p, "cmbGlass").SelectedItem = "Clear"
        Ctl(p, "cmbOptionTop").SelectedItem = "To Header"
        Ctl(p, "cmbOptionGL").SelectedItem = "3/8 Unit"
        Enter(Ctl(p, "txtTotal"), total)
        Enter(Ctl(p, "txtDW"), "28")
        Enter(Ctl(p, "txtDH"), "72")
        Enter(Ctl(p, "txtUH"), "72")
        Enter(Ctl(p, "tPO"), "PO1")
        Enter(Ctl(p, "tBuilder"), "Builder Lot 1")
        Ctl(p, "btnAddRightPanel").PerformClick()
        Ctl(p, "cmbPanelInstallB").SelectedItem = "Hi Channel"
        Ctl(p, "cmbPanelInstallW").SelectedItem = "Hi Channel"
    End Sub

    ''' <summary>Puts the parts a unit needs into the parts list (at 10.00 each), as parts maintenance does.</summary>
    Friend Sub AddParts(ParamArray ids() As String)
        For Each id In ids
            If dbGetPartinfo(id)(0) = "" Then dbAddPart(id, "Part " & id, "", "EA", 10, 9000 + dbNS_Parts().GetLength(0), DBNull.Value, DBNull.Value, "", 1, 1, "", 0, "", 0, DBNull.Value, DBNull.Value)
        Next
    End Sub

    ''' <summary>The part numbers of bom's lines that the parts list lacks.</summary>
    Friend Function MissingParts(bom As qeBOM) As List(Of String)
        Dim res As New List(Of String)
        If bom Is Nothing Then Return res
        For i = 0 To bom.ItemCount - 1
            If bom(i).Desc = "***Part not found****" Then res.Add(bom(i).Part)
            res.AddRange(MissingParts(bom(i)))
        Next
        Return res
    End Function

    ''' <summary>Orders a saved configuration (dbConfigOrdered) and routes it (dbConfigDateChange).</summary>
    Friend Sub Order(serial As Long, buildAt As String, shipDt As Date)
        Dim tid As String = buildAt & Session.Unique("T").Substring(0, 6)
        dbConfigOrdered(serial, "77", tid, shipDt.ToShortDateString, "N", buildAt, shipDt.AddDays(-3).ToShortDateString, "", "", "5", 0, 0, "0", "", "SO" & serial,
                        "", "", "", "0", "", "", "", "", "Net 30", "")
        dbConfigDateChange(serial, tid, "", "", shipDt.ToShortDateString, shipDt.AddDays(-3).ToShortDateString, "", "", "", "RT-A", "3")
    End Sub

    Friend Sub CloseMain(main As frmMain)
        main.Close()
        Application.DoEvents()
    End Sub

End Module
