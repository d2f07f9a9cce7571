Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B2 Pacific heavy glass (frmHeavy) from frmMain.</summary>
Public Class HeavyTests

    ''' <summary>A new heavy glass unit from frmMain's menu, the customer picked in frmCustomer.</summary>
    Private Shared Sub NewHeavy(d As Dialogs, main As frmMain, cust As String, work As Action(Of frmHeavy))
        PickCustomer(d, cust)
        DriveAlone(Of frmHeavy)(Sub() main.mnuHeavy.PerformClick(), Function(h) h.tCust1.Text <> "", work)
    End Sub

    ''' <summary>Width and height of each saved glass lite, door first.</summary>
    Private Shared Function GlassSizes(serial As Long) As Double()
        Dim g = dbGlsItems(serial)
        Return Enumerable.Range(0, g.GetLength(0)).SelectMany(Function(r) {dbl(g(r, 10)), dbl(g(r, 11))}).ToArray()
    End Function

    <Fact>
    Public Sub B2_HeavyGlassIsConfiguredSavedPrintedReopenedAndChanged()
        Dim cust As String = PacificSetup()
        Dim serial As Long, price As String = ""
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                NewHeavy(d, main, cust,
                    Sub(h)
                        Assert.Equal(cust, h.tCust1.Text)
                        BuildUnit(d, h)
                        Assert.Equal("Full Panel - Inline", h.lblR1.Text)
                        Assert.Equal("", h.txtHelp.Text)
                        Assert.True(dbl(h.lblPrice.Text) > 0, h.lblPrice.Text)
                        d.Reply = DialogResult.Yes
                        h.btnSave.PerformClick()
                        serial = SerialNum
                        price = h.lblPrice.Text
                        For Each b In {h.btnLoad, h.btnProd, h.btnGlass, h.btnLabel}
                            b.PerformClick()
                        Next
                        h.Button9.PerformClick()
                        Assert.Equal(-0.78F, m3dPanel.Camera.ry)
                    End Sub)
                Assert.Empty(d.Messages.Where(Function(m) m <> "Save Changes"))
                ' The load, production and glass sheets and the labels are PDFs with pages.
                For Each name In {"Load Sheet", "Production Sheet", "Glass Sheet", "Unit Labels"}
                    Using pdf = PdfSharp.Pdf.IO.PdfReader.Open(tmpPath & serial & "-" & name & ".pdf", PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly)
                        Assert.True(pdf.PageCount > 0, name)
                    End Using
                Next
                Dim saved = dbConfig(serial)
                Assert.Equal("Pacific Series", saved(ConfigData.Product))
                Assert.Equal(cust, saved(4))
                Assert.NotNull(loadBOM(serial))
                ' Door 28 x 72: a full height inline panel takes the door's width deduction, so the glass is 28 wide;
                ' 72 - (3/8 bottom + 1/16 sweep + 1 1/2 header) = 70 1/16. Right inline panel 60 - 28 = 32 x 72:
                ' 32 - 5/16 hi channel wall - (3/16 short plate + 3/16 strike) = 31 5/16; 72 - 5/16 hi channel - 11/16 header = 71.
                Assert.Equal({28, 70.0625, 31.3125, 71}, GlassSizes(serial))
                ' Opened again as Orders > Search opens it (openConfiguration): in frmHeavy at its saved price, not in frmPacific
                ' (closed unseen should it open); changed and saved.
                d.OnForm(GetType(frmPacific)) = Sub(f) f.Dispose()
                Dim reopened As String = ""
                DriveAlone(Of frmHeavy)(Sub() openConfiguration(CStr(serial)), Function(h) h.tCust1.Text <> "",
                    Sub(h)
                        reopened = h.lblPrice.Text
                        Assert.Equal(CStr(serial), h.ssSerial.Text)
                        Assert.Equal("Full Panel - Inline", h.lblR1.Text)
                        Assert.Equal("28", h.txtDW.Text)
                        Enter(h.txtTotal, "62")
                        Enter(h.txtDW, "30")
                        Assert.Equal("", h.txtHelp.Text)
                        h.btnSave.PerformClick()
                    End Sub)
                Assert.Equal(price, reopened)
                ' The door is 30 wide now (62 - 30 = 32 leaves the panel as it was): 30 x 70 1/16 and 31 5/16 x 71.
                Assert.Equal({30, 70.0625, 31.3125, 71}, GlassSizes(serial))
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub B2_EmptyRequiredFieldsGetTheConfiguratorsMessages()
        Dim cust As String = PacificSetup()
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                NewHeavy(d, main, cust,
                    Sub(h)
                        Assert.Contains("! Door Width Required", h.txtHelp.Text)
                        Assert.Contains("! PO required", h.txtHelp.Text)
                        h.btnSave.PerformClick()
                        Assert.Contains("Check the help box for identified issues", d.Messages)
                        Assert.True(String.IsNullOrEmpty(dbConfig(SerialNum)(0)))
                        d.Reply = DialogResult.Yes
                    End Sub)
                Assert.Contains("Close Without Saving", d.Messages)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Stock lengths: the 60 wide panel's bottom and wall runs, both Hi channel, are counted once, about 60 + 71 inches, so
    ''' one 144 inch length is supplied.
    ''' </summary>
    <Fact>
    Public Sub B2_StockLengthChannelCountsEachRunOnce()
        Dim cust As String = PacificSetup()
        Dim supply As String = ""
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                NewHeavy(d, main, cust,
                    Sub(h)
                        BuildUnit(d, h, "88")
                        d.OnForm(GetType(frmOptions)) = Sub(o)
                                                            DirectCast(o, frmOptions).cmbChanFab.SelectedItem = "Stock Length"
                                                            DirectCast(o, frmOptions).btnSave.PerformClick()
                                                        End Sub
                        h.mnuOptions.PerformClick()
                        Dim lines = Enumerable.Range(0, unitBOM.ItemCount).SelectMany(Function(i) Enumerable.Range(0, unitBOM(i).ItemCount).Select(Function(j) unitBOM(i)(j)))
                        supply = String.Join(";", lines.Where(Function(l) l.instruction.StartsWith("Supply")).Select(Function(l) l.instruction))
                    End Sub)
                Assert.Equal("Supply 1 Stock Length", supply)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>A customer's own price of the hinge prices a heavy unit too: two hinges at 60 for their list 55 give 10 more.</summary>
    <Fact>
    Public Sub B2_CustomerPriceOfAPartPricesTheUnit()
        Dim cust As String = PacificSetup()
        Dim prices As New List(Of Double)
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                For Each price In {"", "60"}
                    If price <> "" Then dbAddCustomerPrice(cust, "HI-HDGTWSPS", price)
                    NewHeavy(d, main, cust,
                        Sub(h)
                            BuildUnit(d, h)
                            prices.Add(dbl(h.lblPrice.Text))
                        End Sub)
                Next
                Assert.Equal(prices(0) + 10, prices(1), 2)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>A saved heavy unit keeps its quantity and weight: ordered, the Logistics dashboard lists it for its ship date with that weight.</summary>
    <Fact>
    Public Sub B2_OrderedHeavyUnitListsOnTheLogisticsDashboardWithItsWeight()
        Dim cust As String = PacificSetup()
        Dim serial As Long, weight As String = ""
        Dim ship As Date = Today.AddDays(11)
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                NewHeavy(d, main, cust,
                    Sub(h)
                        BuildUnit(d, h)
                        d.Reply = DialogResult.Yes
                        h.btnSave.PerformClick()
                        serial = SerialNum
                        weight = BomWeight(unitBOM)
                    End Sub)
                Assert.True(dbl(weight) > 0, weight)
                Order(serial, "01", ship)
                writeReg("QE_OUTPUT1_FOLDER", tmpPath)
                Dim f As frmLogisticsDB = QE_Creator.My.MyProject.Forms.frmLogisticsDB
                f.Show()
                f.cmbBorS.Text = "Ship From"
                f.cmbLoc.Text = "01"
                f.txtOpen.Text = ""
                f.dtETA.Value = ship
                GetType(DateTimePicker).GetMethod("OnCloseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dtETA, {EventArgs.Empty})
                Dim row As ListViewItem = f.LV1.Items.Cast(Of ListViewItem)().Single(Function(r) r.Text = CStr(serial))
                Assert.Equal("1", row.SubItems(frmLogisticsDB.Col.qty).Text)
                Assert.Equal(CStr(Math.Round(dbl(weight), 2)), row.SubItems(frmLogisticsDB.Col.lbs).Text)
                f.Close()
                f.Dispose()
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub
End Class
