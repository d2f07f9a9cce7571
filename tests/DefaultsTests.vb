Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B16 customer defaults and deductions, opened from the configurators and frmMain as the user opens them.</summary>
Public Class DefaultsTests

    ''' <summary>
    ''' frmDefaults keeps a customer's deductions; a new Pacific for that customer starts with them, and
    ''' frmDeductions then changes the panel's glass: the B1 unit's panel is 31 5/16 with the standard 5/16 Hi channel
    ''' deduction at the wall, so 31 1/8 with the customer's 1/2 and 31 3/8 with 1/4.
    ''' </summary>
    <Fact>
    Public Sub B16_PacificDefaultsComeBackAndDeductionsChangeTheGlass()
        ' PacificSetup supplies the customer, unlike the other tests here, which hand OpenMain an
        ' empty string. The stored default and the later glass rows are both looked up by this
        ' value.
        Dim cust As String = PacificSetup()
        ' Dialogs answers message boxes, and any form registered in OnForm, from its timer while a
        ' modal loop runs. Leaving the Using block disposes that timer, so no handler outlives the
        ' test.
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            ' CloseMain sits in Finally so frmMain is closed even when an assertion throws partway
            ' through.
            Try
                Dim serial As Long, width1 As String = ""
                ' The first Pacific is opened only to reach frmDefaults through its menu. The
                ' ready test handed to Drive is that tCust1 has been filled in, and no unit is
                ' built or saved on this pass.
                Drive(d, GetType(frmPacific), Sub() main.mnuPacific.PerformClick(), Function(f) DirectCast(f, frmPacific).tCust1.Text <> "",
                      Sub(f) Drive(d, GetType(frmDefaults), Sub() DirectCast(f, frmPacific).mnuDefaultView.PerformClick(), Function(x) True,
                                   Sub(x)
                                       Dim s = DirectCast(x, frmDefaults)
                                       ' Each choice is an item of its combo box. cmbWHI's 1/2 is
                                       ' the wall Hi channel deduction that the second Pacific is
                                       ' expected to start with.
                                       s.cmbColor.SelectedItem = "Matte Black"
                                       s.cmbGlass.SelectedItem = "Low Iron"
                                       s.cmbWHI.SelectedItem = "1/2"
                                       s.btnSave.PerformClick()
                                   End Sub))
                ' This is checked before any Pacific is saved, so the record can only come from
                ' btnSave on frmDefaults.
                Assert.True(dbCustomerHasDefault(cust, "pacific"))
                ' A second Pacific, opened from the same menu, is the one that should start from
                ' the stored defaults.
                Drive(d, GetType(frmPacific), Sub() main.mnuPacific.PerformClick(), Function(f) DirectCast(f, frmPacific).tCust1.Text <> "",
                      Sub(f)
                          Dim p = DirectCast(f, frmPacific)
                          BuildUnit(d, p)
                          p.btnSave.PerformClick()
                          ' SerialNum is read after the first save, and both glass reads use it,
                          ' so the second save must keep the same serial for the final assertion
                          ' to find its row.
                          serial = SerialNum
                          ' Row 1, column 10 of the glass items is the panel's width. It is read
                          ' now, before frmDeductions runs, because the next save changes it:
                          ' 31.3125 + 0.3125 - 0.5 = 31.125.
                          width1 = dbGlsItems(serial)(1, 10)
                          ' The handler is registered before the menu click because Dialogs passes
                          ' each new form of that type to it once, from its timer, inside the
                          ' form's modal loop.
                          d.OnForm(GetType(frmDeductions)) = Sub(x)
                                                                 DirectCast(x, frmDeductions).cmbWHI.SelectedItem = "1/4"
                                                                 DirectCast(x, frmDeductions).btnSave.PerformClick()
                                                             End Sub
                          ' Message boxes from the deduction change and the save are answered with
                          ' Yes where they offer it.
                          d.Reply = DialogResult.Yes
                          p.mnuDeductions.PerformClick()
                          ' Saving again writes the glass with the 1/4 deduction: 31.3125 + 0.3125
                          ' - 0.25 = 31.375.
                          p.btnSave.PerformClick()
                      End Sub)
                Assert.Equal("31.125", width1)
                Assert.Equal("31.375", dbGlsItems(serial)(1, 10))
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' frmEuroDefaults keeps the customer's deductions and shows them again; frmEuroDeductions changes the open
    ''' Euro Glide's fixed panel: 60 - 30 + 2 = 32 less the wall's Hi channel deduction, 1/4 here.
    ''' </summary>
    <Fact>
    Public Sub B16_EuroGlideDefaultsAreKeptAndDeductionsChangeTheGlass()
        ' Here the customer is whatever OpenMain leaves in cust, and frmEuroDefaults is reached
        ' from the open Euro Glide itself. One form therefore carries defaults, deductions and the
        ' save.
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            ' Adds the part numbers this Euro Glide configuration draws on. B9 uses the same list
            ' before asserting that no part is missing.
            AddParts("H-DGST-72-PS", "H-DGSHK-PS", "H-DGBC-PS", "M-P-EGB", "HA-18SMTB-S", "HA-KCSM-S", "TG38CLT", "T38EFP", "T38HS", "E-UCD38-S-144")
            Try
                Dim serial As Long, shown As String = ""
                ' OK answers the message frmEuroDefaults shows on its first opening, and any other
                ' box raised during setup.
                d.Reply = DialogResult.OK
                Drive(d, GetType(frmEuroGlide), Sub() main.mnuEuroGlide.PerformClick(), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                      Sub(f)
                          Dim g = DirectCast(f, frmEuroGlide)
                          ' SerialNum is read as soon as the form is ready, before any save. The
                          ' glass rows checked after Drive returns are looked up by it.
                          serial = SerialNum
                          g.tPO.Text = "PO-B16" : g.tBuilder.Text = "Lot 16"
                          ' A total opening of 60 with a 30 wide door leaves a fixed panel of 60 -
                          ' 30 + 2 = 32 before the wall deduction.
                          g.txtTotal.Text = "60" : g.txtDW.Text = "30" : g.txtDH.Text = "72"
                          g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                          g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                          ' frmEuroDefaults reads the customer's record once shown (a first time with its message): driven once that has run.
                          Drive(d, GetType(frmEuroDefaults), Sub() g.mnuDefaultView.PerformClick(), Function(x) True,
                                Sub(x)
                                    DirectCast(x, frmEuroDefaults).cmbWHI.SelectedItem = "1/2"
                                    DirectCast(x, frmEuroDefaults).btnSave.PerformClick()
                                End Sub)
                          ' Opening frmEuroDefaults a second time and reading cmbWHI shows what
                          ' the first save stored. Cancel closes the form without writing again.
                          Drive(d, GetType(frmEuroDefaults), Sub() g.mnuDefaultView.PerformClick(), Function(x) True,
                                Sub(x)
                                    shown = DirectCast(x, frmEuroDefaults).cmbWHI.Text
                                    DirectCast(x, frmEuroDefaults).btnCancel.PerformClick()
                                End Sub)
                          ' These deductions apply to the open unit after the customer's 1/2
                          ' default was stored, giving 32 - 0.25 = 31.75 once saved.
                          d.OnForm(GetType(frmEuroDeductions)) = Sub(x)
                                                                     DirectCast(x, frmEuroDeductions).cmbWHI.SelectedItem = "1/4"
                                                                     DirectCast(x, frmEuroDeductions).btnSave.PerformClick()
                                                                 End Sub
                          g.mnuDeductions.PerformClick()
                          ' Yes is set only after the deductions, so the save's message boxes get
                          ' Yes where it is offered.
                          d.Reply = DialogResult.Yes
                          g.btnSave.PerformClick()
                      End Sub)
                ' The check runs after the form has closed. The default itself was written by
                ' frmEuroDefaults inside Drive.
                Assert.True(dbCustomerHasDefault(cust, "euroglide"))
                Assert.Equal("1/2", shown)
                ' The saved glass reflects the 1/4 from frmEuroDeductions, not the stored 1/2
                ' default.
                Assert.Equal("31.75", dbGlsItems(CInt(serial))(1, 10))
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>frmDirectDefaults, from frmMain's admin menu with a customer picked, keeps the colours it is given and shows them again.</summary>
    <Fact>
    Public Sub B16_DirectDefaultsAreKeptForTheCustomer()
        ' The customer is the one OpenMain leaves in cust. frmDirectDefaults is opened from
        ' frmMain's admin menu rather than from a configurator.
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            Try
                Dim color As String = "", glass As String = ""
                d.Reply = DialogResult.OK
                ' The first opening saves Matte Black and Rain for the customer.
                Drive(d, GetType(frmDirectDefaults), Sub() main.mnuDirectDefaults.PerformClick(), Function(x) True,
                      Sub(x)
                          Dim s = DirectCast(x, frmDirectDefaults)
                          s.cmbColor.SelectedItem = "Matte Black"
                          s.cmbGlass.SelectedItem = "Rain"
                          s.btnSave.PerformClick()
                      End Sub)
                Assert.True(dbCustomerHasDefault(cust, "direct"))
                ' A second opening reads back the combo texts and then cancels, so the values
                ' shown come from the stored record alone.
                Drive(d, GetType(frmDirectDefaults), Sub() main.mnuDirectDefaults.PerformClick(), Function(x) True,
                      Sub(x)
                          Dim s = DirectCast(x, frmDirectDefaults)
                          color = s.cmbColor.Text : glass = s.cmbGlass.Text
                          s.btnCancel.PerformClick()
                      End Sub)
                Assert.Equal("Matte Black", color)
                Assert.Equal("Rain", glass)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>Cancel in frmDirectDefaults puts back the program's own defaults that the customer's replaced while it was open.</summary>
    <Fact>
    Public Sub B16_DirectDefaultsCancelPutsBackTheProgramsDefaults()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            ' The program's current optHDColor is kept so the test can tell whether Cancel
            ' restores it, and so Finally can reset it on any outcome.
            Dim before As String = mPacific.optHDColor
            Try
                ' The customer's record is written through saveCustomerDirectDefaults while Matte
                ' Black is set, and the program value is then restored. The record and the
                ' program's own default therefore differ when the form opens.
                mPacific.optHDColor = "Matte Black"
                mDirectGlass.saveCustomerDirectDefaults(cust)
                mPacific.optHDColor = before
                Dim shown As String = ""
                Drive(d, GetType(frmDirectDefaults), Sub() main.mnuDirectDefaults.PerformClick(), Function(x) True,
                      Sub(x)
                          Dim s = DirectCast(x, frmDirectDefaults)
                          shown = s.cmbColor.Text
                          s.btnCancel.PerformClick()
                      End Sub)
                ' The form showed the customer's Matte Black, yet after Cancel the program value
                ' must equal before again.
                Assert.Equal("Matte Black", shown)
                Assert.Equal(before, mPacific.optHDColor)
            Finally
                ' The value is reset again in Finally so that a failed assertion cannot leave
                ' Matte Black in mPacific for later tests.
                mPacific.optHDColor = before
                CloseMain(main)
            End Try
        End Using
    End Sub

End Class
