Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B14 panel hardware: frmAtlHardware (Gulf panels), frmEuroHardware (Euro Glide fixed panel), frmHingeSelection (Pacific).</summary>
Public Class HardwareTests

    ''' <summary>
    ''' Sends a single click of button b to c through its OnMouseDown, at point (1, 1) with a wheel
    ''' delta of 0, the argument order of the MouseEventArgs constructor.
    ''' </summary>
    Private Shared Sub Mouse(c As Control, b As MouseButtons)
        Raise(c, "OnMouseDown", New MouseEventArgs(b, 1, 1, 1, 0))
    End Sub

    ''' <summary>
    ''' Adds a towel bar to a Gulf right inline panel through frmAtlHardware, saves the unit,
    ''' reopens it by serial and expects the same towel bar values back.
    ''' </summary>
    <Fact>
    Public Sub B14_GulfPanelTowelBarFromAtlHardwareIsSavedAndReopened()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            Try
                ' Registers these part numbers before the Gulf form opens, so the unit and its
                ' towel bar are built from known parts.
                AddParts("E-HEFS-132-S", "E-FBT-132-S", "E-FSWJ-156-S", "E-DTB-150-S", "M-A-BA", "M-S-ES", "M-FSBUMPER", "M-BTGC", "M-S-FDSS", "M-MTE-S",
                         "M-S-TBS", "M-MPK-S", "M-S-TBWKS", "M-SUB4X4X76", "E-DGS-146-S", "V-316F-B", "M-CK", "M-S-FSCKS", "M-FRB", "M-FRBB", "M-ROLLER",
                         "M-S-FRBS", "M-FBSB", "M-PW", "E-ILPJ-144-S", "E-BTH-156-S", "V-V-316-B", "M-SB-18")
                Dim serial As Long, tb As String = "", again As String = ""
                ' Dialogs answers the questions the forms ask with this reply; here that is the
                ' Save Changes prompt asserted further down.
                d.Reply = DialogResult.Yes
                ' The Gulf form is opened from the main menu, and the work runs once tCust1 is
                ' filled, meaning the customer has reached the form.
                Drive(d, GetType(frmGulf), Sub() main.mnuGulf.PerformClick(), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                      Sub(f)
                          Dim g = DirectCast(f, frmGulf)
                          ' The serial is read at the start of the work so that openConfiguration
                          ' can reopen this same configuration after the save.
                          serial = SerialNum
                          g.tPO.Text = Session.Unique("PO") : g.tBuilder.Text = "Lot 14"
                          g.txtTotal.Text = "72" : g.txtDW.Text = "48" : g.txtDH.Text = "70"
                          g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbDoor.SelectedIndex = 0
                          ' frmGulfAddPanel is reached from the form's add right panel button, and
                          ' a Full Panel - Inline is chosen and saved there.
                          Drive(d, GetType(frmGulfAddPanel), Sub() g.btnAddRightPanel.PerformClick(), Function(a) True,
                                Sub(a)
                                    Dim ap = DirectCast(a, frmGulfAddPanel)
                                    ap.cmbPanels.SelectedItem = "Full Panel - Inline"
                                    ap.btnSave.PerformClick()
                                End Sub)
                          ' The right panel must exist before its label is right clicked,
                          ' otherwise there is no panel for the hardware form to edit.
                          Assert.NotNull(mPacific.RightPanel(0))
                          ' The right click on the panel's label comes before mnuAddHardware is
                          ' clicked, which opens frmAtlHardware for that panel.
                          Mouse(g.lblR1, MouseButtons.Right)
                          Drive(d, GetType(frmAtlHardware), Sub() g.mnuAddHardware.PerformClick(), Function(a) True,
                                Sub(a)
                                    Dim h = DirectCast(a, frmAtlHardware)
                                    h.cmbTbar.SelectedItem = "18 Single Sided"
                                    ' Double clicks on the bottom and edge boxes fill them in from
                                    ' the chosen towel bar; the last two tests check the edge
                                    ' value this gives.
                                    Raise(h.txtTbBtm, "OnDoubleClick")
                                    Raise(h.txtTbEdge, "OnDoubleClick")
                                    h.btnSave.PerformClick()
                                End Sub)
                          With mPacific.RightPanel(0).mTbars
                              ' All five towel bar fields are joined with semicolons, so one
                              ' string comparison after reopening covers every field.
                              tb = .mDesc & ";" & .mTbarSpan & ";" & .mFromEdge & ";" & .mFromBtm & ";" & .mHoleSize
                          End With
                          g.btnSave.PerformClick()
                      End Sub)
                ' Only the description and the 18 span are pinned here; the edge, bottom and hole
                ' size only have to survive the save, which is checked by the comparison after
                ' reopening.
                Assert.StartsWith("18 Single Sided;18;", tb)
                Assert.Contains("Save Changes", d.Messages)
                ' Reopens the saved configuration by its serial, the way openConfiguration is
                ' called, and reads the same fields again once the customer is shown.
                Drive(d, GetType(frmGulf), Sub() mSalesOrder.openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                      Sub(f)
                          With mPacific.RightPanel(0).mTbars
                              again = .mDesc & ";" & .mTbarSpan & ";" & .mFromEdge & ";" & .mFromBtm & ";" & .mHoleSize
                          End With
                      End Sub)
                Assert.Equal(tb, again)
            Finally
                ' The main form is closed in Finally, so a failed assert does not leave it open
                ' for the next test.
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>The quantity of part over bom's lines.</summary>
    Private Shared Function Qty(bom As qeBOM, part As String) As Double
        ' Walks the lines and their sub-lines recursively, so a part is counted at any depth. For
        ' example, a line for the part with Qty 2 that holds a sub-line for it with Qty 1 gives 3.
        ' A Nothing bom gives 0.
        Dim n As Double
        If bom Is Nothing Then Return 0
        For i = 0 To bom.ItemCount - 1
            If bom(i).Part = part Then n += bom(i).Qty
            n += Qty(bom(i), part)
        Next
        Return n
    End Function

    ''' <summary>
    ''' Adds a towel bar to the Euro Glide fixed panel through frmEuroHardware, checks that it adds
    ''' one towel bar part to the unit's BOM, and checks that it survives a save and reopen.
    ''' </summary>
    <Fact>
    Public Sub B14_EuroGlideFixedPanelTowelBarFromEuroHardwareIsInTheBomAndKept()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            Try
                AddParts("H-DGST-72-PS", "H-DGSHK-PS", "H-DGBC-PS", "M-P-EGB", "HA-18SMTB-S", "HA-KCSM-S", "TG38CLT", "T38EFP", "T38HS", "E-UCD38-S-144")
                ' before and after count HA-18SMTB-S in unitBOM on each side of the hardware form,
                ' so the test measures what the towel bar itself adds.
                Dim serial As Long, tb As String = "", again As String = "", before, after As Double
                d.Reply = DialogResult.Yes
                Drive(d, GetType(frmEuroGlide), Sub() main.mnuEuroGlide.PerformClick(), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                      Sub(f)
                          Dim g = DirectCast(f, frmEuroGlide)
                          serial = SerialNum
                          g.tPO.Text = Session.Unique("PO") : g.tBuilder.Text = "Lot 14"
                          g.txtTotal.Text = "60" : g.txtDW.Text = "30" : g.txtDH.Text = "72"
                          g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                          g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                          before = Qty(unitBOM, "HA-18SMTB-S")
                          ' A left click on the fixed panel opens its hardware.
                          Drive(d, GetType(frmEuroHardware), Sub() Mouse(g.lblFixed, MouseButtons.Left), Function(a) True,
                                Sub(a)
                                    Dim h = DirectCast(a, frmEuroHardware)
                                    h.cmbTbar.SelectedItem = "18 Single Sided"
                                    Raise(h.txtTbBtm, "OnDoubleClick")
                                    Raise(h.txtTbEdge, "OnDoubleClick")
                                    h.btnSave.PerformClick()
                                End Sub)
                          ' egFixed is the fixed panel the left click opened; its towel bar is
                          ' read before the unit is saved.
                          With egFixed.mTbars
                              tb = .mDesc & ";" & .mTbarSpan & ";" & .mFromEdge & ";" & .mFromBtm & ";" & .mHoleSize
                          End With
                          after = Qty(unitBOM, "HA-18SMTB-S")
                          g.btnSave.PerformClick()
                      End Sub)
                ' The fields are description, span 18, 7 from the edge, 36 from the bottom and
                ' hole size 0.4375.
                Assert.Equal("18 Single Sided;18;7;36;0.4375", tb)
                ' Exactly one more towel bar part line quantity is expected, not a replaced or
                ' doubled one.
                Assert.Equal(before + 1, after)
                Drive(d, GetType(frmEuroGlide), Sub() mSalesOrder.openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                      Sub(f)
                          With egFixed.mTbars
                              again = .mDesc & ";" & .mTbarSpan & ";" & .mFromEdge & ";" & .mFromBtm & ";" & .mHoleSize
                          End With
                      End Sub)
                Assert.Equal(tb, again)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Adds the same wall fitting at 10 twice in frmEuroHardware and expects the second to be
    ''' turned away with a message.
    ''' </summary>
    <Fact>
    Public Sub B14_SecondWallFittingAtTheSameDistanceIsRefused()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            Try
                Dim rows As Integer
                Drive(d, GetType(frmEuroGlide), Sub() main.mnuEuroGlide.PerformClick(), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                      Sub(f)
                          Dim g = DirectCast(f, frmEuroGlide)
                          g.txtTotal.Text = "60" : g.txtDW.Text = "30" : g.txtDH.Text = "72"
                          g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                          ' Unlike the towel bar test, the wall install choice is set to index 2
                          ' here.
                          g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 2
                          Drive(d, GetType(frmEuroHardware), Sub() Mouse(g.lblFixed, MouseButtons.Left), Function(a) True,
                                Sub(a)
                                    Dim h = DirectCast(a, frmEuroHardware)
                                    h.cmbEdge.SelectedItem = "Wall" : h.txtDist.Text = "10"
                                    ' The two Adds use the same edge and distance, so the second
                                    ' falls within 2 of the first and must not add a row.
                                    h.btnAdd.PerformClick() : h.btnAdd.PerformClick()
                                    rows = h.LV1.Items.Count
                                    ' The form is closed without saving, since only its list and
                                    ' the message are checked.
                                    h.Close()
                                End Sub)
                      End Sub)
                Assert.Equal(1, rows)
                Assert.Contains("Positioning on this hardware not allowed" & vbNewLine & "Must be 2"" from other hardware", d.Messages)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>The part numbers of bom's lines.</summary>
    Private Shared Function Parts(bom As qeBOM) As List(Of String)
        ' Lists the part numbers depth first, each line before its own sub-lines. A Nothing bom
        ' gives an empty list.
        Dim res As New List(Of String)
        If bom Is Nothing Then Return res
        For i = 0 To bom.ItemCount - 1
            res.Add(bom(i).Part)
            res.AddRange(Parts(bom(i)))
        Next
        Return res
    End Function

    ''' <summary>
    ''' Picks a Lincoln Square Full Plate Heavy Duty GTW hinge in frmHingeSelection and checks the
    ''' labels it shows, the choices copied back to frmPacific and the unit's BOM.
    ''' </summary>
    <Fact>
    Public Sub B14_HingeSelectionSetsThePacificDoorHinge()
        ' PacificSetup returns the customer that PickCustomer later selects.
        Dim cust As String = PacificSetup()
        ' The Full Plate row of the hinge catalogue beside the Short Plate one that PacificSetup puts in.
        AddHinge("INSERT INTO tbl_hinges (prefix, name, type, duty, face, back, cutout, cutcode, weight, width, SL) SELECT @p, 'Lincoln', 'Hinge', 'Heavy Duty', 'Square', 'Full Plate', 'Standard', 'A', 120, 36, 'X' WHERE NOT EXISTS (SELECT 1 FROM tbl_hinges WHERE prefix = @p)", "HI-HDLSQFP")
        ' The part shown as the hinge part is the row's prefix with -S added, so that part is
        ' registered too.
        AddParts("HI-HDLSQFP-S")
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                PickCustomer(d, cust)
                Dim info As String = "", shown As String = "", bom As New List(Of String)
                DriveAlone(Of frmPacific)(Sub() main.mnuPacific.PerformClick(), Function(p) p.tCust1.Text <> "",
                    Sub(p)
                        BuildUnit(d, p)
                        Drive(d, GetType(frmHingeSelection), Sub() p.btnHingeSelection.PerformClick(), Function(a) True,
                              Sub(a)
                                  Dim h = DirectCast(a, frmHingeSelection)
                                  h.cmbType.SelectedItem = "Heavy Duty GTW"
                                  h.cmbHinge.SelectedItem = "Lincoln | Square | Full Plate"
                                  info = h.lblHingePart.Text & ";" & h.lblMaxWidth.Text & ";" & h.lblMaxWeight.Text & ";" & h.lblCutoutInfo.Text & ";" & h.txtHelp.Text
                                  h.btnSave.PerformClick()
                              End Sub)
                        ' These three frmPacific combo boxes are read after the hinge form has
                        ' saved, to show what it wrote back.
                        shown = p.cmbStdHeavy.Text & ";" & p.cmbHngPivModel.Text & ";" & p.cmbBackPlate.Text
                        bom = Parts(unitBOM)
                        d.Reply = DialogResult.Yes
                    End Sub)
                ' The row's width 36 and cut code A appear as they are, while its weight of 120 is
                ' shown as 60 lbs per hinge; the help box is expected to be empty.
                Assert.Equal("Hinge Part - HI-HDLSQFP-S;Max Width - 36;Max Weight(Per Hinge) - 60 lbs.;Cutout Code: A;", info)
                Assert.Equal("Heavy Duty;Lincoln / Square;Full Plate", shown)
                ' Only the prefix is checked, so any finish suffix on the BOM's hinge part passes.
                Assert.Contains(bom, Function(x) x.StartsWith("HI-HDGTWFP"))
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Turns on ckAdj, picks the Lincoln Full Plate hinge and expects the form to clear ckAdj.
    ''' </summary>
    <Fact>
    Public Sub B14_HingeWithoutTheAdjustableOptionTurnsItOff()
        Dim cust As String = PacificSetup()
        AddHinge("INSERT INTO tbl_hinges (prefix, name, type, duty, face, back, cutout, cutcode, weight, width, SL) SELECT @p, 'Lincoln', 'Hinge', 'Heavy Duty', 'Square', 'Full Plate', 'Standard', 'A', 120, 36, 'X' WHERE NOT EXISTS (SELECT 1 FROM tbl_hinges WHERE prefix = @p)", "HI-HDLSQFP")
        AddParts("HI-HDLSQFP-S")
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                PickCustomer(d, cust)
                Dim adj As Boolean = True
                DriveAlone(Of frmPacific)(Sub() main.mnuPacific.PerformClick(), Function(p) p.tCust1.Text <> "",
                    Sub(p)
                        BuildUnit(d, p)
                        ' ckAdj is set first, so a False afterwards can only come from the hinge
                        ' selection.
                        p.ckAdj.Checked = True
                        Drive(d, GetType(frmHingeSelection), Sub() p.btnHingeSelection.PerformClick(), Function(a) True,
                              Sub(a)
                                  Dim h = DirectCast(a, frmHingeSelection)
                                  h.cmbType.SelectedItem = "Heavy Duty GTW"
                                  h.cmbHinge.SelectedItem = "Lincoln | Square | Full Plate"
                                  h.btnSave.PerformClick()
                              End Sub)
                        adj = p.ckAdj.Checked
                        d.Reply = DialogResult.Yes
                    End Sub)
                Assert.False(adj)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>A customer supplied towel bar 18 1/2 wide on a 36 wide panel: a double click on the edge box centres it, 8 3/4 from
    ''' the edge, in each panel hardware form.</summary>
    <Fact>
    Public Sub B14_CustomerTowelBarOfAFractionalWidthIsCentred()
        ' The expected value comes from centring: (36 - 18.5) / 2 = 8.75.
        Dim pnl As New PanelDims With {.pWidth = 36, .pHeight = 72, .glassLite = New mShowerUnit.glsLite With {.panel = New cDrawRightPnl With {.PanelWidth = 36, .PanelHeight = 72}}}
        ' All three hardware forms are driven by control name through Ctl, so each must have
        ' cmbTbar, txtTbSpan, txtTbBtm and txtTbEdge.
        For Each f As Form In {New frmAtlHardware With {.thisPanel = pnl}, New frmHardware With {.thisPanel = pnl}, New frmEuroHardware With {.thisPanel = pnl}}
            f.Show()
            Ctl(f, "cmbTbar").SelectedItem = "Customer Supplied"
            Ctl(f, "txtTbSpan").Text = "18.5" : Ctl(f, "txtTbBtm").Text = "36"
            Raise(Ctl(f, "txtTbEdge"), "OnDoubleClick")
            ' The form's name is put on both sides, so a failure shows which of the three forms
            ' gave the wrong value.
            Assert.Equal(f.Name & " 8.75", f.Name & " " & Ctl(f, "txtTbEdge").Text)
            f.Dispose()
        Next
    End Sub

    ''' <summary>An 18 towel bar on a full 36 wide Gulf panel, its height from the bottom still 0: a double click on the edge box
    ''' centres it, 9 from the edge.</summary>
    <Fact>
    Public Sub B14_TowelBarOnAFullGulfPanelIsCentredBeforeItsHeightIsSet()
        ' Here PanelDims sets no pWidth or pHeight, only the drawn panel's 36 x 72, and txtTbBtm
        ' is left untouched.
        Using h As New frmAtlHardware With {.thisPanel = New PanelDims With {.glassLite = New mShowerUnit.glsLite With {.panel = New cDrawRightPnl With {.PanelWidth = 36, .PanelHeight = 72}}}}
            h.Show()
            h.cmbTbar.SelectedItem = "18 Single Sided"
            Raise(h.txtTbEdge, "OnDoubleClick")
            ' (36 - 18) / 2 = 9, so the bar is centred even though its height has not been set.
            Assert.Equal("9", h.txtTbEdge.Text)
        End Using
    End Sub

End Class
