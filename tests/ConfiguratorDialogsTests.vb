Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL
Imports QE_Creator.com.netsuite.webservices

''' <summary>The configurators' dialogs frmSettings, frmOptions, frmEuroReturn, frmProjectDetail and frmProjectSelect, opened from their callers.</summary>
Public Class ConfiguratorDialogsTests
    Private Const NsUrlSetting As String = "QE_Creator_com_netsuite_webservices_NetSuiteService"

    ''' <summary>The NetSuite address of the program's config file and the PDF font resolver, as the program's start gives them.</summary>
    Public Sub New()
        Dim config As New Xml.XmlDocument()
        config.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        Global.QE_Creator.My.MySettings.Default(NsUrlSetting) = config.SelectSingleNode("//setting[@name='" & NsUrlSetting & "']/value").InnerText
        If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfFontResolver()
    End Sub

    ''' <summary>A customer of the admin's branch, in NetSuite (through the program's proxy) when ordered is set, whose number is then its internal id.</summary>
    Private Shared Function NewCustomer(Optional ordered As Boolean = False) As String
        Dim id As String = CStr(100000 + New Random().Next(800000))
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
                    .customFieldList = {days}, .addressbookList = New CustomerAddressbookList With {.addressbook = {book}}}
                Dim service As Object = mSalesOrder.myService
                Dim r As WriteResponse = service.add(c)
                Assert.True(r.status.isSuccess)
                id = CType(r.baseRef, RecordRef).internalId
            Loop While Not CustomerCanSubmit({id})
        End If
        Dim v(21) As String
        For i = 0 To 21 : v(i) = "" : Next
        v(0) = id : v(1) = Session.Unique("Cust") : v(2) = "Test Co" : v(3) = MyUser(UserData.Location) : v(4) = "MTWRF"
        v(8) = "1" : v(9) = "1" : v(10) = "1" : v(16) = "0" : v(20) = "0"
        dbInsertCustomer(v)
        If ordered Then dbInsertCustomerAddress({id, "7", "1", "100 MAIN ST", "", "", "SARASOTA", "FL", "34236"})
        Return id
    End Function

    ''' <summary>Puts the parts a unit needs into the parts list (at 10.00 each), as parts maintenance does.</summary>
    Private Shared Sub AddParts(ParamArray ids() As String)
        For Each id In ids
            If dbGetPartinfo(id)(0) = "" Then dbAddPart(id, "Part " & id, "", "EA", 10, 9000 + dbNS_Parts().GetLength(0), DBNull.Value, DBNull.Value, "", 1, 1, "", 0, "", 0, DBNull.Value, DBNull.Value)
        Next
    End Sub

    ''' <summary>
    ''' Opens a modal form through open and runs script on it once ready says so and no modal window is above it,
    ''' from a timer of its own (so Dialogs still answers what the script opens), then closes it. Faults come back here.
    ''' </summary>
    Private Shared Sub Drive(d As Dialogs, formType As Type, open As Action, ready As Func(Of Form, Boolean), script As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim onThread As Threading.ThreadExceptionEventHandler = Sub(s, e) If failure Is Nothing Then failure = e.Exception
        AddHandler Application.ThreadException, onThread
        d.OnForm(formType) = Sub(f)
                                 Dim under = Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot f AndAlso x.Visible).ToList()
                                 Dim t As New Timer With {.Interval = 100}
                                 AddHandler t.Tick, Sub()
                                                        If Application.OpenForms.Cast(Of Form).Any(Function(x) x IsNot f AndAlso x.Visible AndAlso x.Modal AndAlso Not under.Contains(x)) Then Return
                                                        If failure Is Nothing AndAlso Not ready(f) Then Return
                                                        t.Stop()
                                                        Try
                                                            If failure Is Nothing Then script(f)
                                                        Catch ex As Exception
                                                            failure = ex
                                                        End Try
                                                        d.Reply = DialogResult.Yes
                                                        If f.Visible Then f.Close()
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

    ''' <summary>Signs in, shows frmMain and has the customer picker choose cust and NORREVO's notice closed.</summary>
    Private Shared Function OpenMain(d As Dialogs, cust As String) As frmMain
        Dim main As New frmMain()
        main.Show()
        d.OnForm(GetType(frmCustomer)) = Sub(f)
                                             Dim c = DirectCast(f, frmCustomer)
                                             c.cmbLoc.SelectedItem = "All"
                                             c.txtSearch.Text = cust
                                             For Each i As ListViewItem In c.LV1.Items : i.Selected = (i.Text = cust) : Next
                                             c.btnOK.PerformClick()
                                         End Sub
        d.OnForm(GetType(frmNORREVO)) = Sub(f) DirectCast(f, frmNORREVO).btnNORREVOOk.PerformClick()
        Return main
    End Function

    ''' <summary>Raises a control's protected On... event method, as a click or key would.</summary>
    Private Shared Sub Raise(c As Control, name As String, e As EventArgs)
        Dim m = GetType(Control).GetMethods(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).First(Function(x) x.Name = name AndAlso x.GetParameters().Length = 1)
        m.Invoke(c, {e})
    End Sub

    ''' <summary>Types a value the way a user does: focus in, text, focus out.</summary>
    Private Shared Sub Enter(box As Control, value As String)
        Raise(box, "OnGotFocus", EventArgs.Empty)
        box.Text = value
        Raise(box, "OnLostFocus", EventArgs.Empty)
        Raise(box, "OnLeave", EventArgs.Empty)
    End Sub

    Private Shared Sub CloseMain(main As frmMain)
        main.Close()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub B16_SettingsAndOptionsAreKeptWithThePacificConfiguration()
        Session.SignInAdmin()
        Dim cust = NewCustomer()
        AddParts("E-UCD38-S-144", "E-HE-3/8-S", "E-HSI-S", "H-DWMB", "V-38-B", "HI-HDGTWSPS", "HA-8BTB-S", "M-P-38DS", "M-A-BA", "M-S-ES", "M-SB-18", "TG38CLT", "T38EFP", "T38NH", "T38HS", "T38OS")
        ' The hinge catalogue has no maintenance form in the program: its row goes in as the catalogue load would.
        Dim con As String = CStr(GetType(mDataSQL).GetMethod("sCon", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
        Using c As New SqlClient.SqlConnection(con)
            c.Open()
            Using cmd As New SqlClient.SqlCommand("INSERT INTO tbl_hinges (prefix, name, type, duty, face, back, cutout, cutcode, SL) SELECT @p, 'Lincoln', 'Hinge', 'Heavy Duty', 'Square', 'Short Plate', 'Standard', 'A', 'X' WHERE NOT EXISTS (SELECT 1 FROM tbl_hinges WHERE prefix = @p)", c)
                cmd.Parameters.AddWithValue("@p", "HI-HDLSQSP")
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Try
                Dim serial As Long, price1 As String = "", price2 As String = "", hinge As String = "", qty As String = "", kd As Object = Nothing
                d.Reply = DialogResult.Yes
                Drive(d, GetType(frmPacific), Sub() main.mnuPacific.PerformClick(), Function(f) DirectCast(f, frmPacific).tCust1.Text <> "",
                      Sub(f)
                          Dim p = DirectCast(f, frmPacific)
                          serial = SerialNum
                          p.cmbColor.SelectedItem = "Silver" : p.cmbGlass.SelectedItem = "Clear"
                          p.cmbOptionTop.SelectedItem = "To Header" : p.cmbOptionGL.SelectedItem = "3/8 Unit"
                          For Each kv In {({p.txtTotal, "60"}), ({p.txtDW, "28"}), ({p.txtDH, "72"}), ({p.txtUH, "72"}), ({p.tPO, "PO-B16"}), ({p.tBuilder, "Lot 16"})}
                              Enter(kv(0), kv(1))
                          Next
                          d.OnForm(GetType(frmAddPanel)) = Sub(a)
                                                               DirectCast(a, frmAddPanel).cmbPanels.SelectedItem = "Full Panel - Inline"
                                                               DirectCast(a, frmAddPanel).btnSave.PerformClick()
                                                           End Sub
                          p.btnAddRightPanel.PerformClick()
                          p.cmbPanelInstallB.SelectedItem = "Hi Channel" : p.cmbPanelInstallW.SelectedItem = "Hi Channel"
                          p.Display()
                          price1 = p.lblPrice.Text
                          d.OnForm(GetType(frmSettings)) = Sub(s)
                                                               Dim st = DirectCast(s, frmSettings)
                                                               st.txtHngTop.Text = "10"
                                                               st.txtHngBtm.Text = "9 1/2"
                                                               st.btnSave.PerformClick()
                                                           End Sub
                          p.mnuSettings.PerformClick()
                          d.OnForm(GetType(frmOptions)) = Sub(o)
                                                              Dim op = DirectCast(o, frmOptions)
                                                              op.tQty.Text = "2"
                                                              op.cmbOptionKD.SelectedItem = "Glass Only"
                                                              op.btnSave.PerformClick()
                                                          End Sub
                          p.mnuOptions.PerformClick()
                          price2 = p.lblPrice.Text
                          p.btnSave.PerformClick()
                      End Sub)
                ' Two units, glass only: another price.
                Assert.NotEqual("0", price1)
                Assert.NotEqual(price1, price2)
                Assert.Equal("Pacific Series", dbConfig(serial)(ConfigData.Product))
                ' Opened again as frmSearch opens it: both dialogs show what was kept.
                d.OnForm(GetType(frmSettings)) = Sub(s)
                                                     hinge = DirectCast(s, frmSettings).txtHngTop.Text & ";" & DirectCast(s, frmSettings).txtHngBtm.Text
                                                     DirectCast(s, frmSettings).btnCancel.PerformClick()
                                                 End Sub
                d.OnForm(GetType(frmOptions)) = Sub(o)
                                                    qty = DirectCast(o, frmOptions).tQty.Text
                                                    kd = DirectCast(o, frmOptions).cmbOptionKD.SelectedItem
                                                    DirectCast(o, frmOptions).btnCancel.PerformClick()
                                                End Sub
                Drive(d, GetType(frmPacific), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmPacific).tCust1.Text <> "",
                      Sub(f)
                          Dim p = DirectCast(f, frmPacific)
                          p.mnuSettings.PerformClick()
                          p.mnuOptions.PerformClick()
                          Assert.Equal(price2, p.lblPrice.Text)
                      End Sub)
                Assert.Equal("10;9.5", hinge)
                Assert.Equal("2", qty)
                Assert.Equal("Glass Only", kd)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub B13_EuroReturnIsShownAndTheReturnPanelAddedToTheEuroGlide()
        Session.SignInAdmin()
        Dim cust = NewCustomer()
        AddParts("H-DGST-72-PS", "H-DGSHK-PS", "H-DGBC-PS", "M-P-EGB", "HA-18SMTB-S", "HA-KCSM-S", "TG38CLT", "T38EFP", "T38HS", "E-UCD38-S-144", "H-DGBC90-PS")
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Try
                Dim serial As Long, returnShown As Boolean, panel As String = ""
                d.OnForm(GetType(frmEuroReturn)) = Sub(f)
                                                       returnShown = True
                                                       DirectCast(f, frmEuroReturn).btnOK.PerformClick()
                                                   End Sub
                d.Reply = DialogResult.Yes
                Drive(d, GetType(frmEuroGlide), Sub() main.mnuEuroGlide.PerformClick(), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                      Sub(f)
                          Dim g = DirectCast(f, frmEuroGlide)
                          serial = SerialNum
                          g.tPO.Text = "PO-B13" : g.tBuilder.Text = "Lot 13"
                          g.txtTotal.Text = "60" : g.txtDW.Text = "30" : g.txtDH.Text = "72"
                          g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                          g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                          Drive(d, GetType(frmEuroAddPanel), Sub() g.btnAddRightPanel.PerformClick(), Function(a) True,
                                Sub(a)
                                    Dim ap = DirectCast(a, frmEuroAddPanel)
                                    ap.cmbPanels.SelectedItem = "Full Panel - Return"
                                    ap.txtPW.Text = "24"
                                    Raise(ap, "OnKeyUp", New KeyEventArgs(Keys.D4))
                                    ap.btnSave.PerformClick()
                                End Sub)
                          Dim rp = mPacific.RightPanel(0)
                          Assert.NotNull(rp)
                          panel = rp.pName & ";" & rp.pWidth & ";" & rp.pAngle
                          g.btnSave.PerformClick()
                      End Sub)
                Assert.True(returnShown)
                Assert.Equal("Full Panel - Return;24;90", panel)
                Assert.Equal(3, dbGlsItems(CInt(serial)).GetLength(0))
                ' The return's 90 degree bracket is in the saved BOM.
                Assert.Contains("H-DGBC90-PS", dbReadConfigBOM(serial))
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>A new Gulf configuration for cust, saved through frmGulf's own Save (the parts its BOM lacks added first); returns its serial.</summary>
    Private Shared Function NewGulf(d As Dialogs, main As frmMain) As Long
        Dim serial As Long
        For pass = 1 To 2
            Dim missing As New List(Of String)
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmGulf), Sub() main.mnuGulf.PerformClick(), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmGulf)
                      serial = SerialNum
                      g.tPO.Text = Session.Unique("PO") : g.tBuilder.Text = "Lot 21"
                      g.txtTotal.Text = "48" : g.txtDW.Text = "48" : g.txtDH.Text = "70"
                      g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbDoor.SelectedIndex = 0
                      MissingParts(unitBOM, missing)
                      If missing.Count = 0 Then g.btnSave.PerformClick()
                  End Sub)
            If missing.Count = 0 Then Exit For
            AddParts(missing.Distinct().ToArray())
        Next
        Assert.Equal(CStr(serial), dbConfig(serial)(ConfigData.ConfigID))
        Return serial
    End Function

    Private Shared Sub MissingParts(bom As qeBOM, missing As List(Of String))
        If bom Is Nothing Then Return
        If bom.Desc = "***Part not found****" Then missing.Add(bom.Part)
        For i = 0 To bom.ItemCount - 1
            MissingParts(bom(i), missing)
        Next
    End Sub

    Private Shared Sub OnGulf(d As Dialogs, serial As Long, script As Action(Of frmGulf))
        Drive(d, GetType(frmGulf), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "", Sub(f) script(DirectCast(f, frmGulf)))
    End Sub

    <Fact>
    Public Sub B21_ProjectQuoteIsSavedWithItsPriceAndC2_ItsUnitIsPickedForASalesOrder()
        Session.SignInAdmin()
        Dim cust = NewCustomer(True)
        Dim name As String = Session.Unique("Tower ")
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Try
                ' B21: Mail Quote, "Is this a Project Quote" Yes, frmProjectDetail filled and saved.
                Dim quoted = NewGulf(d, main)
                Dim submitAfter As Boolean = True
                d.OnForm(GetType(frmProjectDetail)) = Sub(f)
                                                          Dim pd = DirectCast(f, frmProjectDetail)
                                                          pd.cmbProName.Text = name
                                                          pd.txtQty.Text = "3"
                                                          pd.txtPrice.Text = "123.45"
                                                          pd.btnSave.PerformClick()
                                                      End Sub
                OnGulf(d, quoted, Sub(g)
                                      g.btnMailQuote.PerformClick()
                                      submitAfter = g.mnuSubmit.Enabled
                                  End Sub)
                Assert.Contains("Is this a Project Quote", d.Messages)
                Assert.False(submitAfter)
                Dim proj = dbProject(CStr(quoted))
                Assert.Equal({name, cust, "3", "123.45"}, {proj(2), proj(1), proj(6), proj(10)})
                Dim cfg = dbConfig(quoted)
                Assert.Equal(CStr(CInt(ConfigStatus.Quoted)), cfg(ConfigData.Status))
                Assert.Equal(123.45, dbl(cfg(ConfigData.userPrice)), 2)

                ' C2: another unit ordered with Project checked; frmProjectSelect gives it to the quoted unit.
                Dim ordered = NewGulf(d, main)
                Dim units As Integer = -1
                d.OnForm(GetType(frmProjectSelect)) = Sub(f)
                                                          Dim ps = DirectCast(f, frmProjectSelect)
                                                          ps.cmbProject.SelectedItem = name
                                                          units = ps.DGV.Rows.Count
                                                          ps.DGV.Rows(0).Cells(ps.colThis.Index).Value = "1"
                                                          ps.btnOK.PerformClick()
                                                      End Sub
                d.Reply = DialogResult.Yes
                OnGulf(d, ordered, Sub(g)
                                       Drive(d, GetType(frmSalesOrder), Sub() g.mnuSubmit.PerformClick(), Function(f) DirectCast(f, frmSalesOrder).TextBox1.Text <> "",
                                             Sub(f)
                                                 Dim so = DirectCast(f, frmSalesOrder)
                                                 so.cmbOrderType1.SelectedItem = "Standard Gulf Series"
                                                 so.ckProject.Checked = True
                                                 so.btnImport.PerformClick()
                                             End Sub)
                                   End Sub)
                Assert.Equal(1, units)
                Assert.Equal(CStr(CInt(ConfigStatus.Ordered)), dbConfig(ordered)(ConfigData.Status))
                proj = dbProject(CStr(quoted))
                Assert.Equal(1, CInt(dbl(proj(19))))
                Assert.Equal(2, CInt(dbl(proj(18))))
                Assert.NotEqual("", proj(24))

                ' The quoted unit opened again shows its project quote; a new price is kept and the dates stay.
                Dim shown As String = ""
                d.OnForm(GetType(frmProjectDetail)) = Sub(f)
                                                          Dim pd = DirectCast(f, frmProjectDetail)
                                                          shown = pd.cmbProName.Text & ";" & pd.txtQty.Text & ";" & pd.txtPrice.Text
                                                          pd.txtPrice.Text = "120"
                                                          pd.btnSave.PerformClick()
                                                      End Sub
                OnGulf(d, quoted, Sub(g) Assert.False(g.mnuSubmit.Enabled))
                Assert.Equal(name & ";3;123.45", shown)
                Dim again = dbProject(CStr(quoted))
                Assert.Equal({"120", proj(19), proj(24)}, {again(10), again(19), again(24)})
                Assert.Equal(120, dbl(dbConfig(quoted)(ConfigData.userPrice)), 2)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

End Class
