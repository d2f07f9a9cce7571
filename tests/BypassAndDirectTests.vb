Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B7-B11: Gulf, Niagara, Euro Glide, Euro Bypass and direct glass, opened from frmMain as the user opens them.</summary>
Public Class BypassAndDirectTests

    <Fact>
    Public Sub B7_GulfBypassIsConfiguredSavedReopenedAndChanged()
        ' Each test wraps its work in a Dialogs scope that is disposed at the end, whether the
        ' asserts pass or fail.
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            ' The Gulf part numbers are added before the form opens, so the BOM built on save can
            ' resolve them; the assert on dbReadConfigBOM checks that a BOM was stored.
            AddParts("E-HEFS-132-S", "E-FBT-132-S", "E-FSWJ-156-S", "E-DTB-150-S", "M-A-BA", "M-S-ES", "M-FSBUMPER", "M-BTGC", "M-S-FDSS", "M-MTE-S",
                     "M-S-TBS", "M-MPK-S", "M-S-TBWKS", "M-SUB4X4X76", "E-DGS-146-S", "V-316F-B", "M-CK", "M-S-FSCKS", "M-FRB", "M-FRBB", "M-ROLLER",
                     "M-S-FRBS", "M-FBSB", "M-PW")
            ' These locals are filled inside the Drive callback and asserted only after Drive
            ' returns, so the checks run outside the form's own code.
            Dim serial As Long, help As String = "", price As String = "", emptyHelp As String = ""
            d.Reply = DialogResult.Yes
            ' Drive opens frmGulf from the main menu, with the condition that tCust1 holds text;
            ' the second lambda does the work on that form.
            Drive(d, GetType(frmGulf), Sub() main.mnuGulf.PerformClick(), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmGulf)
                      ' The serial is read from SerialNum while the new form is open, so the later
                      ' database reads find the order this form saves.
                      serial = SerialNum
                      g.tPO.Text = "PO-B7" : g.tBuilder.Text = "Lot 7"
                      g.txtTotal.Text = "48" : g.txtDW.Text = "48" : g.txtDH.Text = "70"
                      g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbDoor.SelectedIndex = 0
                      ' Help and price are read before btnSave, so they reflect the entries just
                      ' made rather than anything after the save.
                      help = g.txtHelp.Text
                      price = g.lblPrice.Text
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.DoesNotContain("ERROR", help)
            Assert.NotEqual("0", price)
            Dim cfg = dbConfig(serial)
            Assert.Equal("Gulf Series", cfg(ConfigData.Product))
            Assert.Equal(cust, cfg(ConfigData.Customer))
            Assert.Equal("PO-B7", cfg(ConfigData.POnumber))
            Assert.NotEqual("", dbReadConfigBOM(serial))
            ' Each bypass lite is half the 48 opening (24); framed glass is 1 1/2 narrower and 5 shorter than its panel.
            Dim glass = dbGlsItems(CInt(serial))
            Assert.Equal(2, glass.GetLength(0))
            ' Column 10 is width and column 11 is height, compared as strings, so the format must
            ' match exactly: 24 − 1.5 gives "22.5" and 70 − 5 gives "65".
            Assert.Equal({"22.5", "65"}, {glass(0, 10), glass(0, 11)})

            ' The second pass reopens the saved serial through openConfiguration, and the reloaded
            ' height must read back as 70.
            Drive(d, GetType(frmGulf), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmGulf)
                      Assert.Equal("70", g.txtDH.Text)
                      g.txtDH.Text = "0" ' an emptied DimensionBox reads 0 once left
                      g.cmbColor.SelectedIndex = 1
                      emptyHelp = g.txtHelp.Text
                      g.btnSave.PerformClick()
                      ' the help box shows the previous pass's parts check, so a second change (the glass) refreshes it
                      g.txtDH.Text = "72"
                      ' Glass index 4 is the second change. The save goes through with the height
                      ' restored to 72, so the first lite's height becomes 72 − 5 = 67.
                      g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 4
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Contains("! Door Height Required", emptyHelp)
            Assert.Equal("67", dbGlsItems(CInt(serial))(0, 11))
            ' The earlier save, made with the height zeroed, is expected to raise this prompt.
            Assert.Contains("Check the help box for identified issues", d.Messages)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub B7_GulfConvertedToDirectGlassHasTheUnitDetails()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            ' Try/Finally closes the main form even when an assert fails partway.
            Try
                Dim serial = NewGulf(d, main, Session.Unique("PO"))
                ' A knocked-down unit has no door assembly, which would bar the conversion.
                d.OnForm(GetType(frmGulfOptions)) = Sub(f)
                                                        DirectCast(f, frmGulfOptions).cmbOptionKD.SelectedItem = "KD Door KD Panel"
                                                        DirectCast(f, frmGulfOptions).btnSave.PerformClick()
                                                    End Sub
                OnGulf(d, serial, Sub(g)
                                      g.mnuOptions.PerformClick()
                                      g.mnuToDirect.PerformClick()
                                  End Sub)
                ' Single throws unless exactly one conversion message was recorded, so a double
                ' conversion also fails the test.
                Dim made = d.Messages.Single(Function(m) m.StartsWith("This order has been converted to a Direct Glass order"))
                ' The new Direct Glass serial is the text after the last colon of that message,
                ' trimmed and converted to Long.
                Dim direct As Long = CLng(made.Split(":"c).Last().Trim())
                Dim cfg = dbConfig(direct)
                Assert.Equal("Direct Glass", cfg(ConfigData.Product))
                ' The direct order must keep the source unit's colour as read back from its own
                ' config, and carry the unit height 70.
                Assert.Equal(dbConfig(serial)(ConfigData.color), cfg(ConfigData.color))
                Assert.Equal("70", cfg(ConfigData.height))
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>A Gulf panel 24 wide and 66 high is priced at the 24 x 67 grid line, the smallest that covers it.</summary>
    <Fact>
    Public Sub B7_GulfPanel66HighIsPricedAtThe67GridLine()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            Try
                ' The insert is guarded by NOT EXISTS, so rerunning the test never adds a second
                ' GPNL_2467 row; its price of 100 is the value expected on the panel.
                AddHinge("INSERT INTO tbl_atlantic_grid (part, description, price) SELECT @p, 'Gulf panel 24 x 67', 100 WHERE NOT EXISTS (SELECT 1 FROM tbl_atlantic_grid WHERE part = @p)", "GPNL_2467")
                Dim price As Double
                d.Reply = DialogResult.Yes
                Drive(d, GetType(frmGulf), Sub() main.mnuGulf.PerformClick(), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                      Sub(f)
                          Dim g = DirectCast(f, frmGulf)
                          ' A total of 72 less the 48 door leaves 24 for the added panel, and the
                          ' 66 height falls between grid lines, so 67 is the smallest line that
                          ' covers it.
                          g.txtTotal.Text = "72" : g.txtDW.Text = "48" : g.txtDH.Text = "66"
                          g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbDoor.SelectedIndex = 0
                          ' This nested Drive runs inside the Gulf callback, and its condition is
                          ' always True, so the add-panel body runs as soon as that form is found.
                          Drive(d, GetType(frmGulfAddPanel), Sub() g.btnAddRightPanel.PerformClick(), Function(a) True,
                                Sub(a)
                                    DirectCast(a, frmGulfAddPanel).cmbPanels.SelectedItem = "Full Panel - Inline"
                                    DirectCast(a, frmGulfAddPanel).btnSave.PerformClick()
                                End Sub)
                          ' The loop keeps the ListPrice of the last TEMP-P- item in unitBOM; if
                          ' there is none, price stays 0 and the assert fails.
                          For i = 0 To unitBOM.ItemCount - 1
                              If unitBOM(i).Name.StartsWith("TEMP-P-") Then price = unitBOM(i).ListPrice
                          Next
                      End Sub)
                Assert.Equal(100.0, price)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub B8_NiagaraIsConfiguredSavedReopenedAndChanged()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("E-UCD38-S-144", "C-TGOF90-S", "M-A-BA", "M-S-ES", "M-SB-18", "M-SUB4X6X76", "TG38CLT", "TG38RAT", "T38EFP", "T38HS")
            Dim serial As Long, help As String = "", price As String = "", emptyHelp As String = "", missing As List(Of String) = Nothing
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmNiagara), Sub() main.mnuNiagara.PerformClick(), Function(f) DirectCast(f, frmNiagara).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmNiagara)
                      serial = SerialNum
                      g.tPO.Text = "PO-B8" : g.tBuilder.Text = "Lot 8"
                      g.txtDW.Text = "30" : g.txtDH.Text = "72" : g.txtUH.Text = "72"
                      g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbOptionGL.SelectedIndex = 0
                      ' The handler has to be in place before btnAddLeftPanel is clicked; it picks
                      ' the first panel type with a 36 wide panel.
                      d.OnForm(GetType(frmNiagaraAddPanel)) = Sub(p)
                                                                  Dim a = DirectCast(p, frmNiagaraAddPanel)
                                                                  a.cmbPanels.SelectedIndex = 0
                                                                  a.txtPW.Text = "36"
                                                                  a.btnSave.PerformClick()
                                                              End Sub
                      g.btnAddLeftPanel.PerformClick()
                      ' The install combos are set after the panel is added, before help and the
                      ' parts check are read.
                      g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                      help = g.txtHelp.Text
                      ' MissingParts runs on unitBOM before the save, while it still holds this
                      ' configuration's items.
                      missing = MissingParts(unitBOM)
                      price = g.lblPrice.Text
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Empty(missing)
            Assert.DoesNotContain("ERROR", help)
            Assert.NotEqual("0", price)
            Dim cfg = dbConfig(serial)
            Assert.Equal("Niagara", cfg(ConfigData.Product))
            Assert.Equal(cust, cfg(ConfigData.Customer))
            ' Face lite: 30 less the 3/8 end panel on one side and the 5/16 Hi channel at the wall; 72 less the 5/16 Hi channel at the base.
            Dim glass = dbGlsItems(CInt(serial))
            Assert.Equal(2, glass.GetLength(0))
            ' 30 − 0.375 − 0.3125 gives 29.3125 and 72 − 0.3125 gives 71.6875, compared as exact
            ' strings.
            Assert.Equal({"29.3125", "71.6875"}, {glass(0, 10), glass(0, 11)})

            Drive(d, GetType(frmNiagara), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmNiagara).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmNiagara)
                      Assert.Equal("30", g.txtDW.Text)
                      g.txtDW.Text = "0" ' an emptied DimensionBox reads 0 once left
                      g.cmbColor.SelectedIndex = 1
                      emptyHelp = g.txtHelp.Text
                      g.btnSave.PerformClick()
                      ' the help box shows the previous pass's parts check, so a second change (the glass) refreshes it
                      g.txtDW.Text = "32"
                      g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 2
                      ' After the width is restored and the glass changed, the refreshed help must
                      ' be free of errors before the final save.
                      Assert.DoesNotContain("ERROR", g.txtHelp.Text)
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Contains("! Width Required", emptyHelp)
            Assert.Contains("Check the help box for identified issues", d.Messages)
            ' The same deductions applied to the new width give 32 − 0.6875 = 31.3125.
            Assert.Equal("31.3125", dbGlsItems(CInt(serial))(0, 10))
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub B8_NiagaraConvertedToDirectGlassHasTheUnitDetails()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            ' The same parts are added as in the B8 configuration test, so the unit saved here
            ' builds from the same BOM.
            AddParts("E-UCD38-S-144", "C-TGOF90-S", "M-A-BA", "M-S-ES", "M-SB-18", "M-SUB4X6X76", "TG38CLT", "TG38RAT", "T38EFP", "T38HS")
            Dim serial As Long
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmNiagara), Sub() main.mnuNiagara.PerformClick(), Function(f) DirectCast(f, frmNiagara).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmNiagara)
                      serial = SerialNum
                      g.tPO.Text = "PO-B8D" : g.tBuilder.Text = "Lot 8"
                      g.txtDW.Text = "30" : g.txtDH.Text = "72" : g.txtUH.Text = "72"
                      g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbOptionGL.SelectedIndex = 0
                      d.OnForm(GetType(frmNiagaraAddPanel)) = Sub(p)
                                                                  Dim a = DirectCast(p, frmNiagaraAddPanel)
                                                                  a.cmbPanels.SelectedIndex = 0
                                                                  a.txtPW.Text = "36"
                                                                  a.btnSave.PerformClick()
                                                              End Sub
                      g.btnAddLeftPanel.PerformClick()
                      g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                      Assert.DoesNotContain("ERROR", g.txtHelp.Text)
                      g.btnSave.PerformClick()
                      ' Here the conversion is clicked straight on the Niagara form, after the
                      ' save, while the Gulf test reaches it through its options menu.
                      g.mnuToDirect.PerformClick()
                  End Sub)
            Dim made = d.Messages.Single(Function(m) m.StartsWith("This order has been converted to a Direct Glass order"))
            Dim direct As Long = CLng(made.Split(":"c).Last().Trim())
            Dim cfg = dbConfig(direct)
            Assert.Equal("Direct Glass", cfg(ConfigData.Product))
            Assert.Equal(dbConfig(serial)(ConfigData.color), cfg(ConfigData.color))
            ' The converted order carries the 72 height entered on the Niagara form.
            Assert.Equal("72", cfg(ConfigData.height))
            CloseMain(main)
        End Using
    End Sub

End Class
