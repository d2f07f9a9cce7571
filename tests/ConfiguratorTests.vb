Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B3-B6 Atlantic, Atl-Hybrid, Caribbean and Car-Hybrid: from frmMain, pick a customer, enter the opening and
''' options, add a panel (and panel hardware), enter a wall outage, save; reopen as frmSearch does, change, save.</summary>
Public Class ConfiguratorTests

    ''' <summary>The parts these four units' BOMs use, added through the program's own parts function at 1.00 each.</summary>
    Private Shared ReadOnly Parts As String() = ("E-HE-3/8-S E-HEF-144-S E-HS-144-S E-SF-126-S E-SHJ-144-S E-UCD38-S-144 E-WJ-144-S HA-8BTB-S " &
        "HA-SFLKOH-S HI-CARJMS M-A-BA M-CHP M-CHS M-P-14DS M-P-14SJPAN M-P-HYBRIDSTRIKE M-PW M-S-ES M-S-SFLRBWS M-S-STHS M-SB-14 " &
        "M-SB-18 M-SFLBSW M-SFLM1.5W M-SFLSP-S M-SUB4X4X76 M-SUB4X6X76 MH-CHW T12EFP T12HS T12NH T38EFP TG38CLT V-14-B V-H-14-B V-V-14-B " &
        "HA-18SMTBS HA-6BTB-S TG38CLLIT").Split(" "c)

    ''' <summary>Runs act once f is the topmost window and none of its code is running, outside the Dialogs timer, so that
    ''' the dialogs act opens are answered too.</summary>
    Private Shared Sub WhenReady(f As Form, act As Action)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Visible) IsNot f OrElse Running(f) Then Exit Sub
                               t.Stop() : t.Dispose()
                               act()
                           End Sub
        t.Start()
    End Sub

    Private Shared Sub Mouse(c As Control, b As MouseButtons)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(b, 1, 1, 1, 0)})
    End Sub
    Private Shared Sub DoubleClick(c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Answers the customer pick, NORREVO, add panel, hardware and outage dialogs as a user would.</summary>
    Private Shared Sub AnswerDialogs(d As Dialogs, cust As String)
        d.Reply = DialogResult.Yes
        PickCustomer(d, cust)
        ' The total is door plus panel, so the dialog proposes the 24 inline width itself.
        d.OnForm(GetType(frmAtlAddPanel)) = Sub(f) WhenReady(f, Sub()
                                                                    Dim a = CType(f, frmAtlAddPanel)
                                                                    a.cmbPanels.SelectedItem = "Full Panel - Inline"
                                                                    a.btnSave.PerformClick()
                                                                    If f.Visible Then a.btnCancel.PerformClick()
                                                                End Sub)
        d.OnForm(GetType(frmAddPanel)) = Sub(f) WhenReady(f, Sub()
                                                                 Dim a = CType(f, frmAddPanel)
                                                                 a.cmbPanels.SelectedItem = "Full Panel - Inline"
                                                                 a.btnSave.PerformClick()
                                                                 If f.Visible Then a.btnCancel.PerformClick()
                                                             End Sub)
        d.OnForm(GetType(frmCarAddPanel)) = Sub(f) WhenReady(f, Sub()
                                                                    Dim a = CType(f, frmCarAddPanel)
                                                                    a.cmbPanels.SelectedItem = "Full Panel - Inline"
                                                                    a.btnSave.PerformClick()
                                                                    If f.Visible Then a.btnCancel.PerformClick()
                                                                End Sub)
        d.OnForm(GetType(frmHardware)) = Sub(f) WhenReady(f, Sub()
                                                                 Dim h = CType(f, frmHardware)
                                                                 h.cmbTbar.SelectedIndex = 1
                                                                 DoubleClick(h.txtTbBtm)
                                                                 DoubleClick(h.txtTbEdge)
                                                                 h.btnSave.PerformClick()
                                                                 If f.Visible Then h.btnCancel.PerformClick()
                                                             End Sub)
        d.OnForm(GetType(frmOutage2)) = Sub(f) WhenReady(f, Sub()
                                                                Dim o = CType(f, frmOutage2)
                                                                o.cmbOutage.SelectedItem = "In"
                                                                o.cmbOutageVal.SelectedItem = "1/4"
                                                                o.btnOK.PerformClick()
                                                            End Sub)
    End Sub

    ''' <summary>Opens a configurator through open and runs scen on it once it is up, then closes it (closing saves).
    ''' A failure inside scen is rethrown here.</summary>
    Private Shared Sub Drive(d As Dialogs, t As Type, open As Action, scen As Action(Of Form))
        Dim failure As Exception = Nothing
        d.OnForm(t) = Sub(f) WhenReady(f, Sub()
                                              Try
                                                  scen(f)
                                              Catch ex As Exception
                                                  failure = ex
                                              End Try
                                              f.Close()
                                          End Sub)
        open()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

''' <summary>Part numbers the BOM could not find, for a failure's message.</summary>
    Private Shared Function Missing(b As qeBOM) As String
        If b Is Nothing Then Return ""
        Dim s As String = If(b.Desc = "***Part not found****", " " & b.Name, "")
        For i = 0 To b.ItemCount - 1 : s &= Missing(b(i)) : Next
        Return s
    End Function

    Private Shared Function GlassSizes(serial As String) As String
        Dim g = dbGlsItems(CInt(serial))
        Dim sizes As New List(Of String)
        For r = 0 To UBound(g, 1)
            sizes.Add(dbl(g(r, 10)) & "x" & dbl(g(r, 11)))
        Next
        sizes.Sort()
        Return String.Join(" ", sizes)
    End Function

    ''' <summary>
    ''' The common job: new configuration from frmMain's menu with a 28 door, 72 high, a 24 inline panel on the right
    ''' (total 52), Silver/Clear, PO and builder, a 1/4 "In" outage on the left wall; saved; reopened through
    ''' openConfiguration (as frmSearch opens a serial); glass changed to Low Iron; saved again.
    ''' fill sets the series' own options. Returns the serial.
    ''' </summary>
    Private Shared Function ConfigureSaveReopenChange(t As Type, menu As Func(Of frmMain, ToolStripMenuItem), product As String,
                                                      fill As Action(Of Form), hardware As Boolean, glass As String) As String
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        AddParts(Parts)
        Dim serial As String = ""
        Using d As New Dialogs()
            AnswerDialogs(d, cust)
            Dim main As New frmMain()
            main.Show()
            Drive(d, t, Sub() menu(main).PerformClick(),
                  Sub(f)
                                            ' Empty required fields get the configurator's own messages.
                      Assert.Contains("! Select Unit Color", CStr(Ctl(f, "txtHelp").Text))
                      Assert.Contains("! Door Width Required", CStr(Ctl(f, "txtHelp").Text))
                      Assert.Equal(cust, CStr(Ctl(f, "tCust1").Text))
                      Ctl(f, "txtDH").Text = "72" : Ctl(f, "txtDW").Text = "28" : Ctl(f, "txtTotal").Text = "52"
                      Ctl(f, "tPO").Text = "PO1" : Ctl(f, "tBuilder").Text = "Lot 1"
                      Ctl(f, "cmbColor").SelectedIndex = 0 : Ctl(f, "cmbGlass").SelectedIndex = 0
                      fill(f)
                      Ctl(f, "btnAddRightPanel").PerformClick()
                      Assert.Equal(24.0F, QE_Creator.mPacific.RightPanel(0).pWidth)
                      If hardware Then
                          Mouse(Ctl(f, "lblR1"), MouseButtons.Right)
                          Ctl(f, "mnuAddHardware").PerformClick()
                          Assert.Equal("18 Single Sided", QE_Creator.mPacific.RightPanel(0).mTbars.mDesc)
                      End If
                      Mouse(Ctl(f, "lblLW"), MouseButtons.Right)
                      Assert.Equal("In 1/4", CStr(Ctl(f, "lblLW").Text))
                      Assert.True(InStr(Ctl(f, "txtHelp").Text, "ERROR") = 0, Ctl(f, "txtHelp").Text & Missing(unitBOM))
                      Assert.True(dbl(Ctl(f, "lblPrice").Text) > 0, "price " & Ctl(f, "lblPrice").Text)
                      Ctl(f, "btnSave").PerformClick()
                      serial = Ctl(f, "ssSerial").Text
                  End Sub)
            Dim cfg = dbConfig(serial)
            Assert.Equal(product, cfg(ConfigData.Product))
            Assert.Equal(cust, cfg(ConfigData.Customer))
            Assert.Equal("PO1", cfg(ConfigData.POnumber))
            Assert.Equal("Clear", cfg(ConfigData.glass))
            Assert.Contains("Part " & "M-PW", dbReadConfigBOM(CLng(serial)))
            Assert.Equal(glass, GlassSizes(serial))

            Drive(d, t, Sub() QE_Creator.mSalesOrder.openConfiguration(serial),
                  Sub(f)
                                            Assert.Equal("In 1/4", CStr(Ctl(f, "lblLW").Text))
                      Assert.Equal(24.0F, QE_Creator.mPacific.RightPanel(0).pWidth)
                      Assert.Equal("Clear", CStr(Ctl(f, "cmbGlass").Text))
                      Ctl(f, "cmbGlass").SelectedItem = "Low Iron"
                      Assert.True(InStr(Ctl(f, "txtHelp").Text, "ERROR") = 0, Ctl(f, "txtHelp").Text & Missing(unitBOM))
                      Ctl(f, "btnSave").PerformClick()
                  End Sub)
            Assert.Equal("Low Iron", dbConfig(serial)(ConfigData.glass))
            Assert.Equal(glass, GlassSizes(serial))
            main.Close()
            Application.DoEvents()
        End Using
        Return serial
    End Function

    ''' <summary>Semi-FL door 28 x 72: glass 28 - 3 = 25 wide, 72 - (7/16 + 1 3/16 threshold + 1 5/8 header) = 68 3/4 high.
    ''' Right inline 24: the left wall's 1/4 "In" outage comes off the inline (the door keeps its width), and 1/2 each for
    ''' wall and door side: 22 3/4; 72 - 5/8 curb - 5/8 header = 70 3/4.</summary>
    <Fact>
    Public Sub B3_AtlanticIsConfiguredSavedReopenedAndChanged()
        Dim serial As String = ConfigureSaveReopenChange(GetType(frmAtlantic), Function(m) m.mnuAtlantic, "Atlantic Series",
                                  Sub(f) Ctl(f, "cmbDoor").SelectedIndex = 2, False, "22.75x70.75 25x68.75")
        ' The unit's description gives its own 72 height.
        Assert.Contains("HT-72 ", dbReadConfigBOM(CLng(serial)))
    End Sub

    ''' <summary>An Atlantic panel 24 wide and 66 high is priced at the 24 x 67 grid line, the smallest that covers it.</summary>
    <Fact>
    Public Sub B3_AtlanticPanel66HighIsPricedAtThe67GridLine()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        AddHinge("INSERT INTO tbl_atlantic_grid (part, description, price) SELECT @p, 'Atlantic panel 24 x 67', 100 WHERE NOT EXISTS (SELECT 1 FROM tbl_atlantic_grid WHERE part = @p)", "APNL_2467")
        Dim price As Double
        Using d As New Dialogs()
            AnswerDialogs(d, cust)
            Dim main As New frmMain()
            main.Show()
            Drive(d, GetType(frmAtlantic), Sub() main.mnuAtlantic.PerformClick(),
                  Sub(f)
                      Dim a = DirectCast(f, frmAtlantic)
                      a.txtDH.Text = "66" : a.txtDW.Text = "28" : a.txtTotal.Text = "52"
                      a.cmbColor.SelectedIndex = 0 : a.cmbGlass.SelectedIndex = 0 : a.cmbDoor.SelectedIndex = 2
                      a.btnAddRightPanel.PerformClick()
                      For i = 0 To unitBOM.ItemCount - 1
                          If unitBOM(i).Name.StartsWith("TEMP-P-") Then price = unitBOM(i).ListPrice
                      Next
                  End Sub)
            main.Close()
            Application.DoEvents()
        End Using
        Assert.Equal(100.0, price)
    End Sub

    <Fact>
    Public Sub B4_AtlHybridIsConfiguredSavedReopenedAndChanged()
        ConfigureSaveReopenChange(GetType(frmHybrid), Function(m) m.mnuHybrid, "Atl-Hybrid Series",
                                  Sub(f)
                                      Ctl(f, "txtUH").Text = "72" : Ctl(f, "txtPB").Text = "36"
                                      Ctl(f, "cmbCurb").SelectedIndex = 0 : Ctl(f, "cmbOptionTop").SelectedIndex = 2
                                      Ctl(f, "cmbPanelInstallB").SelectedIndex = 0 : Ctl(f, "cmbPanelInstallW").SelectedIndex = 0
                                  End Sub, True, "23.6875x71 24.75x68.75")
    End Sub

    <Fact>
    Public Sub B5_CaribbeanIsConfiguredSavedReopenedAndChanged()
        ConfigureSaveReopenChange(GetType(frmCaribbean), Function(m) m.mnuCaribbean, "Caribbean Series",
                                  Sub(f) Ctl(f, "cmbDoor").SelectedIndex = 0, True, "22.1875x70.75 28x68.75")
    End Sub

    <Fact>
    Public Sub B6_CarHybridIsConfiguredSavedReopenedAndChanged()
        ConfigureSaveReopenChange(GetType(frmCarHybrid), Function(m) m.mnuCarHybrid, "Car-Hybrid Series",
                                  Sub(f)
                                      Ctl(f, "txtUH").Text = "72" : Ctl(f, "txtPB").Text = "36"
                                      Ctl(f, "cmbDoor").SelectedIndex = 0 : Ctl(f, "cmbCurb").SelectedIndex = 0 : Ctl(f, "cmbOptionTop").SelectedIndex = 2
                                      Ctl(f, "cmbPanelInstallB").SelectedIndex = 0 : Ctl(f, "cmbPanelInstallW").SelectedIndex = 0
                                  End Sub, True, "22.375x71 28x68.75")
    End Sub

    ''' <summary>Types width as a new configuration's door width and leaves it with the mouse (focus lost before Leave);
    ''' returns the help box. A width that is no number stops the rebuild part way, and the help box says so.</summary>
    Private Shared Function HelpAfterWidth(t As Type, menu As Func(Of frmMain, ToolStripMenuItem), width As String) As String
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        Dim help As String = ""
        Using d As New Dialogs()
            AnswerDialogs(d, cust)
            Dim main As New frmMain()
            main.Show()
            Drive(d, t, Sub() menu(main).PerformClick(),
                  Sub(f)
                      Enter(Ctl(f, "txtDW"), width)
                      help = Ctl(f, "txtHelp").Text
                  End Sub)
            main.Close()
            Application.DoEvents()
        End Using
        Return help
    End Function

    <Fact>
    Public Sub B6_CarHybridRebuildFailureIsShownInTheHelpBox()
        Assert.Contains("""2x""", HelpAfterWidth(GetType(frmCarHybrid), Function(m) m.mnuCarHybrid, "2x"))
    End Sub

    <Fact>
    Public Sub B4_AtlHybridRebuildFailureIsShownInTheHelpBox()
        Assert.Contains("""2x""", HelpAfterWidth(GetType(frmHybrid), Function(m) m.mnuHybrid, "2x"))
    End Sub

    <Fact>
    Public Sub B4_AtlHybridAfterAnAtlanticLooksUpItsOwnContracts()
        HelpAfterWidth(GetType(frmAtlantic), Function(m) m.mnuAtlantic, "28")
        Assert.DoesNotContain("! Specified cast is not valid.", HelpAfterWidth(GetType(frmHybrid), Function(m) m.mnuHybrid, "28"))
    End Sub

    ''' <summary>Save pressed before a panel type is chosen keeps frmCarAddPanel open; once the type is chosen, Save saves it.</summary>
    <Fact>
    Public Sub B5_CarPanelIsSavedAfterASaveWithoutAType()
        Session.SignInAdmin()
        Using d As New Dialogs()
            Dim a As New frmCarAddPanel With {.thisLocation = m3dPanel.iLoc.iRight, .thisThick = 0.25, .thisTotal = "52", .thisDoorW = "28",
                                              .thisDoorH = "72", .thisUnitH = "72", .thisLevB = "Level", .thisGlass = "Clear"}
            a.Show()
            a.btnSave.PerformClick()
            Assert.True(a.Visible)
            a.cmbPanels.SelectedItem = "Full Panel - Inline"
            a.btnSave.PerformClick()
            Assert.True(a.saved)
            Assert.Equal("Full Panel - Inline", a.thisPanel.pName)
            a.Dispose()
        End Using
    End Sub

End Class
