Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B9-B11: Euro Glide, Euro Bypass and direct glass, opened from frmMain as the user opens them.</summary>
Public Class EuroAndDirectTests

    ''' <summary>A new customer of the administrator's branch, made through the program's own data function.</summary>
    Private Shared Function NewCustomer() As String
        Dim number As String = CStr(100000 + New Random().Next(800000))
        Dim val(21) As String
        For i = 0 To 21 : val(i) = "" : Next
        val(0) = number : val(1) = Session.Unique("Cust") : val(2) = "Test Co" : val(3) = MyUser(UserData.Location)
        val(8) = "1" : val(9) = "1" : val(10) = "1" : val(16) = "0" : val(20) = "0"
        dbInsertCustomer(val)
        Return number
    End Function

    ''' <summary>
    ''' Opens a modal form through open and runs script on it once its Shown has finished (no other modal window above
    ''' it and ready says so), then closes it. Script runs from a timer of its own, so Dialogs still answers the
    ''' windows it opens. Faults in script or the form come back here.
    ''' </summary>
    Private Shared Sub Drive(d As Dialogs, formType As Type, open As Action, ready As Func(Of Form, Boolean), script As Action(Of Form))
        Dim failure As Exception = Nothing
        Dim onThread As Threading.ThreadExceptionEventHandler = Sub(s, e) If failure Is Nothing Then failure = e.Exception
        AddHandler Application.ThreadException, onThread
        d.OnForm(formType) = Sub(f)
                                 Dim t As New Timer With {.Interval = 100}
                                 AddHandler t.Tick, Sub()
                                                        If Application.OpenForms.Cast(Of Form).Any(Function(x) x IsNot f AndAlso x.Visible AndAlso x.Modal) Then Return
                                                        If failure Is Nothing AndAlso Not ready(f) Then Return
                                                        t.Stop()
                                                        Try
                                                            If failure Is Nothing Then script(f)
                                                        Catch ex As Exception
                                                            failure = ex
                                                        End Try
                                                        For Each x In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot f AndAlso o.Visible AndAlso o.Modal).ToList()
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
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Signs in, makes a customer, shows frmMain, and has the customer picker choose it and NORREVO's notice closed.</summary>
    Private Shared Function OpenMain(d As Dialogs, ByRef cust As String) As frmMain
        Session.SignInAdmin()
        cust = NewCustomer()
        Dim number As String = cust
        Dim main As New frmMain()
        main.Show()
        d.OnForm(GetType(frmCustomer)) = Sub(f)
                                             Dim c = DirectCast(f, frmCustomer)
                                             c.cmbLoc.SelectedItem = "All"
                                             c.txtSearch.Text = number
                                             c.btnOK.PerformClick()
                                         End Sub
        d.OnForm(GetType(frmNORREVO)) = Sub(f) DirectCast(f, frmNORREVO).btnNORREVOOk.PerformClick()
        Return main
    End Function

    ''' <summary>Puts the parts a unit needs into the parts list (at 10.00 each), as parts maintenance does.</summary>
    Private Shared Sub AddParts(ParamArray ids() As String)
        For Each id In ids
            If dbGetPartinfo(id)(0) = "" Then dbAddPart(id, "Part " & id, "", "EA", 10, 0, "", "", "", 1, 1, "", 0, "", 0, "", 0)
        Next
    End Sub

    ''' <summary>The part numbers of bom's lines that the parts list lacks.</summary>
    Private Shared Function MissingParts(bom As qeBOM) As List(Of String)
        Dim res As New List(Of String)
        If bom Is Nothing Then Return res
        For i = 0 To bom.ItemCount - 1
            If bom(i).Desc = "***Part not found****" Then res.Add(bom(i).Part)
            res.AddRange(MissingParts(bom(i)))
        Next
        Return res
    End Function

    Private Shared Sub CloseMain(main As frmMain)
        main.Close()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub B9_EuroGlideIsConfiguredSavedReopenedAndChanged()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("H-DGST-72-PS", "H-DGSHK-PS", "H-DGBC-PS", "M-P-EGB", "HA-18SMTB-S", "HA-KCSM-S", "TG38CLT", "T38EFP", "T38HS", "E-UCD38-S-144")
            Dim serial As Long, help As String = "", price As String = "", emptyHelp As String = "", missing As List(Of String) = Nothing
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmEuroGlide), Sub() main.mnuEuroGlide.PerformClick(), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroGlide)
                      serial = SerialNum
                      g.tPO.Text = "PO-B9" : g.tBuilder.Text = "Lot 9"
                      g.txtTotal.Text = "60" : g.txtDW.Text = "30" : g.txtDH.Text = "72"
                      g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                      g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                      help = g.txtHelp.Text
                      missing = MissingParts(unitBOM)
                      price = g.lblPrice.Text
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Equal("", String.Join(",", missing.Distinct()))
            Assert.DoesNotContain("ERROR", help)
            Assert.DoesNotContain("!", help)
            Assert.NotEqual("0", price)
            Dim cfg = dbConfig(serial)
            Assert.Equal("EuroGlide", cfg(ConfigData.Product))
            Assert.Equal(cust, cfg(ConfigData.Customer))
            Assert.Equal("PO-B9", cfg(ConfigData.POnumber))
            Assert.NotEqual("", dbReadConfigBOM(serial))
            ' Door 30 x 72 less the 3/8 below it; fixed panel 60 - 30 + 2 = 32 less the 5/16 Hi channel at wall and base.
            Dim glass = dbGlsItems(CInt(serial))
            Assert.Equal(2, glass.GetLength(0))
            Assert.Equal({"30", "71.625", "31.6875", "71.6875"}, {glass(0, 10), glass(0, 11), glass(1, 10), glass(1, 11)})

            Drive(d, GetType(frmEuroGlide), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroGlide)
                      Assert.Equal("72", g.txtDH.Text)
                      Assert.Equal(0, g.cmbPanelInstallB.SelectedIndex)
                      g.txtDH.Text = "0" ' an emptied DimensionBox reads 0 once left
                      g.cmbColor.SelectedIndex = 1
                      emptyHelp = g.txtHelp.Text
                      g.btnSave.PerformClick()
                      g.txtDH.Text = "76"
                      g.cmbColor.SelectedIndex = 0
                      Assert.DoesNotContain("ERROR", g.txtHelp.Text)
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Contains("! Door Height Required", emptyHelp)
            Assert.Contains("Check the help box for identified issues", d.Messages)
            Assert.Equal("75.625", dbGlsItems(CInt(serial))(0, 11))
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub B10_EuroBypassIsConfiguredSavedReopenedAndChanged()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("TG38CLT", "T38EFP", "T38HS", "H-DUET-72-PS", "M-P-1/2X1/2-82")
            Dim serial As Long, help As String = "", price As String = "", emptyHelp As String = "", missing As List(Of String) = Nothing
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmEuroBypass), Sub() main.mnuEuroBypass.PerformClick(), Function(f) DirectCast(f, frmEuroBypass).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroBypass)
                      serial = SerialNum
                      g.tPO.Text = "PO-B10" : g.tBuilder.Text = "Lot 10"
                      g.txtDW.Text = "60" : g.txtDH.Text = "72"
                      g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                      help = g.txtHelp.Text
                      missing = MissingParts(unitBOM)
                      price = g.lblPrice.Text
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Equal("", String.Join(",", missing.Distinct()))
            Assert.DoesNotContain("ERROR", help)
            Assert.NotEqual("0", price)
            Dim cfg = dbConfig(serial)
            Assert.Equal("EuroBypass", cfg(ConfigData.Product))
            Assert.Equal(cust, cfg(ConfigData.Customer))
            Assert.Equal("PO-B10", cfg(ConfigData.POnumber))
            Assert.NotEqual("", dbReadConfigBOM(serial))
            Dim glass = dbGlsItems(CInt(serial))
            ' Each Duet door is half the 60 opening plus 1/2 overlap, 2 5/8 below the 72 height for the track and rollers.
            Assert.Equal(2, glass.GetLength(0))
            Assert.Equal({"30.5", "69.375"}, {glass(0, 10), glass(0, 11)})

            Drive(d, GetType(frmEuroBypass), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmEuroBypass).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroBypass)
                      Assert.Equal("72", g.txtDH.Text)
                      g.txtDH.Text = "0" ' an emptied DimensionBox reads 0 once left
                      g.cmbColor.SelectedIndex = 1
                      emptyHelp = g.txtHelp.Text
                      g.btnSave.PerformClick()
                      g.txtDH.Text = "76"
                      g.cmbColor.SelectedIndex = 0
                      ' the help box shows the previous pass's parts check, so a second change refreshes it
                      g.ckHandleLeft.Checked = Not g.ckHandleLeft.Checked
                      Assert.Equal("", String.Join(",", MissingParts(unitBOM).Distinct()))
                      Assert.DoesNotContain("ERROR", g.txtHelp.Text)
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Contains("! Door Height Required", emptyHelp)
            Assert.Contains("Check the help box for identified issues", d.Messages)
            Assert.Equal("73.375", dbGlsItems(CInt(serial))(0, 11))
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub B11_DirectGlassLiteWithEuroHolesIsSavedAsDirectOrder()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("TG38CLT", "T38EFP", "T38HS")
            Dim missing As List(Of String) = Nothing
            d.OnForm(GetType(frmDirectEuroHoles)) = Sub(f)
                                                        Dim h = DirectCast(f, frmDirectEuroHoles)
                                                        h.txtTopD.Text = "4" : h.txtTopH.Text = "0.5" : h.txtLtD.Text = "5"
                                                        h.btnSave.PerformClick()
                                                    End Sub
            Drive(d, GetType(frmDirectGlassItem), Sub() main.mnuDirectGlass.PerformClick(), Function(f) True,
                  Sub(f)
                      Dim g = DirectCast(f, frmDirectGlassItem)
                      g.txtWidth.Text = "24" : g.txtHeight.Text = "70"
                      g.cmbEuroHoles.SelectedIndex = 2
                      Dialogs.WaitFor(Function() g.cmbEuroHoles.SelectedIndex = 0)
                      g.bSave.PerformClick()
                      missing = MissingParts(unitBOM)
                  End Sub)
            Dim saved = d.Messages.Single(Function(m) m.StartsWith("Direct Glass order saved"))
            Dim serial As Long = CLng(saved.Substring(saved.LastIndexOf(":"c) + 1).Trim())
            Assert.Equal("", String.Join(",", missing.Distinct()))
            Assert.Equal("Direct Glass", dbConfig(serial)(ConfigData.Product))
            Assert.NotEqual("", dbReadConfigBOM(serial))
            Dim lite = DirectConfigOpen(tmpPath & serial & ".xml").panels.Single()
            Assert.Equal({24.0F, 70.0F, 4.0F, 0.5F, 5.0F}, {CSng(lite.panel.PanelWidth), CSng(lite.panel.PanelHeight), lite.panel.mEuroHoles.mTopDist, lite.panel.mEuroHoles.mTopHole, lite.panel.mEuroHoles.mLeftEdge})
            CloseMain(main)
        End Using
    End Sub

End Class
