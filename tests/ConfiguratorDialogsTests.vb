Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>The configurators' dialogs frmSettings, frmOptions, frmEuroReturn, frmProjectDetail and frmProjectSelect, opened from their callers.</summary>
Public Class ConfiguratorDialogsTests

    ''' <summary>
    ''' Drives frmPacific twice through Configure.Drive. The first pass builds a new unit, changes
    ''' its settings and options, and saves it. The second pass reopens the unit by serial and
    ''' reopens both dialogs only to read back what was kept.
    ''' </summary>
    <Fact>
    Public Sub B16_SettingsAndOptionsAreKeptWithThePacificConfiguration()
        ' PacificSetup sets the Pacific parts at fixed list prices and adds the hinge row the unit
        ' takes. Those prices are what price1 and price2 are computed from.
        Dim cust = PacificSetup()
        Using d As New Dialogs()
            ' cust is passed ByRef, but it is already filled here, so OpenMain only shows frmMain
            ' and registers the answers for the customer picker and NORREVO.
            Dim main = OpenMain(d, cust)
            Try
                ' These locals are filled inside Drive's script, which runs from a timer during
                ' the form's modal loop. They are read only after Drive returns.
                Dim serial As Long, price1 As String = "", price2 As String = "", hinge As String = "", qty As String = "", kd As Object = Nothing
                ' Yes answers any question box raised while the configurator runs and when it
                ' closes.
                d.Reply = DialogResult.Yes
                ' The script waits until tCust1 is filled, meaning the customer pick has finished.
                Drive(d, GetType(frmPacific), Sub() main.mnuPacific.PerformClick(), Function(f) DirectCast(f, frmPacific).tCust1.Text <> "",
                      Sub(f)
                          Dim p = DirectCast(f, frmPacific)
                          ' SerialNum is read while the new form is open and taken as this
                          ' configuration's serial. The dbConfig lookup and the reopen both depend
                          ' on it.
                          serial = SerialNum
                          p.cmbColor.SelectedItem = "Silver" : p.cmbGlass.SelectedItem = "Clear"
                          p.cmbOptionTop.SelectedItem = "To Header" : p.cmbOptionGL.SelectedItem = "3/8 Unit"
                          ' Enter raises the focus events around the text change, so the form's
                          ' Leave handling runs as it would for a user. Plain Text assignment
                          ' would not trigger it.
                          For Each kv In {({p.txtTotal, "60"}), ({p.txtDW, "28"}), ({p.txtDH, "72"}), ({p.txtUH, "72"}), ({p.tPO, "PO-B16"}), ({p.tBuilder, "Lot 16"})}
                              Enter(kv(0), kv(1))
                          Next
                          ' The handler must be registered before the click, because frmAddPanel
                          ' opens modally and Dialogs answers it as soon as it appears.
                          d.OnForm(GetType(frmAddPanel)) = Sub(a)
                                                               DirectCast(a, frmAddPanel).cmbPanels.SelectedItem = "Full Panel - Inline"
                                                               DirectCast(a, frmAddPanel).btnSave.PerformClick()
                                                           End Sub
                          p.btnAddRightPanel.PerformClick()
                          p.cmbPanelInstallB.SelectedItem = "Hi Channel" : p.cmbPanelInstallW.SelectedItem = "Hi Channel"
                          p.Display()
                          price1 = p.lblPrice.Text
                          ' The bottom hinge is entered as a fraction. The reopen expects "9.5",
                          ' so the value is kept as a decimal.
                          d.OnForm(GetType(frmSettings)) = Sub(s)
                                                               Dim st = DirectCast(s, frmSettings)
                                                               st.txtHngTop.Text = "10"
                                                               st.txtHngBtm.Text = "9 1/2"
                                                               st.btnSave.PerformClick()
                                                           End Sub
                          p.mnuSettings.PerformClick()
                          ' Quantity 2 and KD "Glass Only" must move the price read afterwards
                          ' away from price1.
                          d.OnForm(GetType(frmOptions)) = Sub(o)
                                                              Dim op = DirectCast(o, frmOptions)
                                                              op.tQty.Text = "2"
                                                              op.cmbOptionKD.SelectedItem = "Glass Only"
                                                              op.btnSave.PerformClick()
                                                          End Sub
                          p.mnuOptions.PerformClick()
                          price2 = p.lblPrice.Text
                          ' The save happens inside the script. Drive then closes the form itself.
                          p.btnSave.PerformClick()
                      End Sub)
                ' Two units, glass only: another price.
                Assert.NotEqual("0", price1)
                Assert.NotEqual(price1, price2)
                ' Product confirms that the save landed under the serial read earlier.
                Assert.Equal("Pacific Series", dbConfig(serial)(ConfigData.Product))
                ' Opened again as frmSearch opens it: both dialogs show what was kept.
                d.OnForm(GetType(frmSettings)) = Sub(s)
                                                     ' Both hinge fields are joined with ";" so one
                                                     ' assertion checks them. Cancel leaves the kept
                                                     ' values untouched.
                                                     hinge = DirectCast(s, frmSettings).txtHngTop.Text & ";" & DirectCast(s, frmSettings).txtHngBtm.Text
                                                     DirectCast(s, frmSettings).btnCancel.PerformClick()
                                                 End Sub
                d.OnForm(GetType(frmOptions)) = Sub(o)
                                                    qty = DirectCast(o, frmOptions).tQty.Text
                                                    kd = DirectCast(o, frmOptions).cmbOptionKD.SelectedItem
                                                    DirectCast(o, frmOptions).btnCancel.PerformClick()
                                                End Sub
                ' The handlers above cancel, so opening the two menus here changes nothing. The
                ' dialogs are only read.
                Drive(d, GetType(frmPacific), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmPacific).tCust1.Text <> "",
                      Sub(f)
                          Dim p = DirectCast(f, frmPacific)
                          p.mnuSettings.PerformClick()
                          p.mnuOptions.PerformClick()
                          ' An unchanged price on reopen shows that the settings and options were
                          ' restored, not defaulted.
                          Assert.Equal(price2, p.lblPrice.Text)
                      End Sub)
                Assert.Equal("10;9.5", hinge)
                Assert.Equal("2", qty)
                Assert.Equal("Glass Only", kd)
            Finally
                ' Inside Finally, frmMain closes even when an assertion fails. Dialogs is then
                ' disposed by Using.
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' frmEuroAddPanel is driven from inside frmEuroGlide's script. Each Drive uses a timer of its
    ''' own, so nesting is allowed.
    ''' </summary>
    <Fact>
    Public Sub B13_EuroReturnIsShownAndTheReturnPanelAddedToTheEuroGlide()
        Session.SignInAdmin()
        Dim cust = NewCustomer()
        ' AddParts inserts only the parts that are missing, at 10.00 each. The 90 degree bracket
        ' checked at the end is among them.
        AddParts("H-DGST-72-PS", "H-DGSHK-PS", "H-DGBC-PS", "M-P-EGB", "HA-18SMTB-S", "HA-KCSM-S", "TG38CLT", "T38EFP", "T38HS", "E-UCD38-S-144", "H-DGBC90-PS")
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Try
                Dim serial As Long, returnShown As Boolean, panel As String = ""
                ' returnShown becomes True only if frmEuroReturn appears at some point in the run.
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
                          ' Index 0 picks the first item in each list, whatever its text.
                          g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                          g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                          ' A ready predicate of True means the dialog is scripted as soon as no
                          ' modal window sits above it and none of its code is on the stack.
                          Drive(d, GetType(frmEuroAddPanel), Sub() g.btnAddRightPanel.PerformClick(), Function(a) True,
                                Sub(a)
                                    Dim ap = DirectCast(a, frmEuroAddPanel)
                                    ap.cmbPanels.SelectedItem = "Full Panel - Return"
                                    ap.txtPW.Text = "24"
                                    ' OnKeyUp is raised with the last digit of "24", so the
                                    ' dialog's key-up handling sees the width as if it had been
                                    ' typed.
                                    Raise(ap, "OnKeyUp", New KeyEventArgs(Keys.D4))
                                    ap.btnSave.PerformClick()
                                End Sub)
                          ' The EuroGlide's panel is read from mPacific.RightPanel, the same
                          ' shared store the other configurator tests read.
                          Dim rp = mPacific.RightPanel(0)
                          Assert.NotNull(rp)
                          panel = rp.pName & ";" & rp.pWidth & ";" & rp.pAngle
                          g.btnSave.PerformClick()
                      End Sub)
                Assert.True(returnShown)
                Assert.Equal("Full Panel - Return;24;90", panel)
                ' GetLength(0) counts the glass rows saved for this serial.
                Assert.Equal(3, dbGlsItems(CInt(serial)).GetLength(0))
                ' The return's 90 degree bracket is in the saved BOM.
                Assert.Contains("H-DGBC90-PS", dbReadConfigBOM(serial))
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Two Gulf units are used. The first is quoted as a project. The second is ordered and,
    ''' through frmProjectSelect, takes one of the first unit's project units. The first is then
    ''' reopened and repriced.
    ''' </summary>
    <Fact>
    Public Sub B21_ProjectQuoteIsSavedWithItsPriceAndC2_ItsUnitIsPickedForASalesOrder()
        Session.SignInAdmin()
        ' With ordered set, the customer is created in NetSuite first, and its number is the
        ' internal id that the sales order sends.
        Dim cust = NewCustomer(True)
        Dim name As String = Session.Unique("Tower ")
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Try
                ' B21: Mail Quote, "Is this a Project Quote" Yes, frmProjectDetail filled and saved.
                Dim quoted = NewGulf(d, main, Session.Unique("PO"), "Lot 21")
                ' submitAfter starts as True, so the check fails if the script never runs.
                Dim submitAfter As Boolean = True
                ' Mail Quote opens this dialog after the Yes to the project question. NewGulf left
                ' d.Reply at Yes.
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
                ' d.Messages collects the message boxes that Dialogs answered.
                Assert.Contains("Is this a Project Quote", d.Messages)
                Assert.False(submitAfter)
                Dim proj = dbProject(CStr(quoted))
                ' In the project row, column 2 holds the name, 1 the customer, 6 the quantity and
                ' 10 the price.
                Assert.Equal({name, cust, "3", "123.45"}, {proj(2), proj(1), proj(6), proj(10)})
                Dim cfg = dbConfig(quoted)
                ' The status is stored as the text of the enum's integer value.
                Assert.Equal(CStr(CInt(ConfigStatus.Quoted)), cfg(ConfigData.Status))
                ' The third argument compares the price to two decimal places.
                Assert.Equal(123.45, dbl(cfg(ConfigData.userPrice)), 2)

                ' C2: another unit ordered with Project checked; frmProjectSelect gives it to the quoted unit.
                Dim ordered = NewGulf(d, main, Session.Unique("PO"), "Lot 21")
                ' Starting at -1 makes a dialog that never appears fail the count check.
                Dim units As Integer = -1
                d.OnForm(GetType(frmProjectSelect)) = Sub(f)
                                                          Dim ps = DirectCast(f, frmProjectSelect)
                                                          ps.cmbProject.SelectedItem = name
                                                          ' Rows are counted before marking. Only the quoted
                                                          ' unit's row is expected.
                                                          units = ps.DGV.Rows.Count
                                                          ' Setting colThis to "1" marks row 0 as the unit
                                                          ' this order takes.
                                                          ps.DGV.Rows(0).Cells(ps.colThis.Index).Value = "1"
                                                          ps.btnOK.PerformClick()
                                                      End Sub
                d.Reply = DialogResult.Yes
                OnGulf(d, ordered, Sub(g)
                                       ' frmSalesOrder is driven from inside OnGulf's script. It
                                       ' is ready once TextBox1 has been filled.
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
                ' After one of the three units is ordered, column 19 reads 1 and column 18 reads
                ' 2. Column 24 must be filled.
                Assert.Equal(1, CInt(dbl(proj(19))))
                Assert.Equal(2, CInt(dbl(proj(18))))
                Assert.NotEqual("", proj(24))

                ' The quoted unit opened again shows its project quote; a new price is kept and the dates stay.
                Dim shown As String = ""
                ' The handler is replaced. It records what the dialog shows, then saves a new
                ' price.
                d.OnForm(GetType(frmProjectDetail)) = Sub(f)
                                                          Dim pd = DirectCast(f, frmProjectDetail)
                                                          shown = pd.cmbProName.Text & ";" & pd.txtQty.Text & ";" & pd.txtPrice.Text
                                                          pd.txtPrice.Text = "120"
                                                          pd.btnSave.PerformClick()
                                                      End Sub
                ' Reopening the quoted unit brings up frmProjectDetail again, and Submit must stay
                ' disabled.
                OnGulf(d, quoted, Sub(g) Assert.False(g.mnuSubmit.Enabled))
                Assert.Equal(name & ";3;123.45", shown)
                Dim again = dbProject(CStr(quoted))
                ' The price column becomes 120, while columns 19 and 24 keep their earlier values.
                Assert.Equal({"120", proj(19), proj(24)}, {again(10), again(19), again(24)})
                Assert.Equal(120, dbl(dbConfig(quoted)(ConfigData.userPrice)), 2)
            Finally
                ' frmMain is closed even on failure.
                CloseMain(main)
            End Try
        End Using
    End Sub

End Class
