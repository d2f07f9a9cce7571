Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B9-B11: Euro Glide, Euro Bypass and direct glass, opened from frmMain as the user opens them.</summary>
Public Class EuroAndDirectTests

    ''' <summary>
    ''' Builds a Euro Glide from frmMain and checks that it is priced with no missing parts and no
    ''' help errors. It then saves the unit and reopens it by serial. One more save with an empty
    ''' height shows the warning, and a final save with 76 shows the glass following the new height.
    ''' </summary>
    <Fact>
    Public Sub B9_EuroGlideIsConfiguredSavedReopenedAndChanged()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("H-DGST-72-PS", "H-DGSHK-PS", "H-DGBC-PS", "M-P-EGB", "HA-18SMTB-S", "HA-KCSM-S", "TG38CLT", "T38EFP", "T38HS", "E-UCD38-S-144")
            ' These values are captured inside the form and asserted only after Drive returns.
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
                      ' Help text, missing parts and price are read once every choice is set,
                      ' before the save.
                      help = g.txtHelp.Text
                      missing = MissingParts(unitBOM)
                      price = g.lblPrice.Text
                      g.btnSave.PerformClick()
                  End Sub)
            ' Distinct lists each missing part only once. An empty joined string means
            ' MissingParts found nothing in unitBOM.
            Assert.Equal("", String.Join(",", missing.Distinct()))
            Assert.DoesNotContain("ERROR", help)
            Assert.DoesNotContain("!", help)
            Assert.NotEqual("0", price)
            ' dbConfig is indexed by ConfigData members to check the product, customer and PO as
            ' saved.
            Dim cfg = dbConfig(serial)
            Assert.Equal("EuroGlide", cfg(ConfigData.Product))
            Assert.Equal(cust, cfg(ConfigData.Customer))
            Assert.Equal("PO-B9", cfg(ConfigData.POnumber))
            Assert.NotEqual("", dbReadConfigBOM(serial))
            ' Door 30 x 72 less the 3/8 below it; fixed panel 60 - 30 + 2 = 32 less the 5/16 Hi channel at wall and base.
            Dim glass = dbGlsItems(CInt(serial))
            ' There are two rows: row 0 is the door and row 1 the fixed panel. Columns 10 and 11
            ' hold width and height.
            Assert.Equal(2, glass.GetLength(0))
            Assert.Equal({"30", "71.625", "31.6875", "71.6875"}, {glass(0, 10), glass(0, 11), glass(1, 10), glass(1, 11)})

            ' Reopens the saved unit by its serial. The height and panel-install checks show that
            ' the form was filled from the saved record.
            Drive(d, GetType(frmEuroGlide), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroGlide)
                      Assert.Equal("72", g.txtDH.Text)
                      Assert.Equal(0, g.cmbPanelInstallB.SelectedIndex)
                      g.txtDH.Text = "0" ' an emptied DimensionBox reads 0 once left
                      g.cmbColor.SelectedIndex = 1
                      ' The help text is read while the height is 0, before the save, so it holds
                      ' the Door Height Required warning.
                      emptyHelp = g.txtHelp.Text
                      ' Saving with no height raises the help-box message. Dialogs records its
                      ' text in Messages, and it is checked after Drive returns.
                      g.btnSave.PerformClick()
                      ' Height 76 and the first colour are put back. The help box must then show
                      ' no ERROR before the second save.
                      g.txtDH.Text = "76"
                      g.cmbColor.SelectedIndex = 0
                      Assert.DoesNotContain("ERROR", g.txtHelp.Text)
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Contains("! Door Height Required", emptyHelp)
            Assert.Contains("Check the help box for identified issues", d.Messages)
            ' The door's glass follows the new height: 76 - 0.375 = 75.625.
            Assert.Equal("75.625", dbGlsItems(CInt(serial))(0, 11))
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Runs the same round trip for a Euro Bypass in a 60 x 72 opening: configure, save, reopen by
    ''' serial, save with an empty height, then save with 76.
    ''' </summary>
    <Fact>
    Public Sub B10_EuroBypassIsConfiguredSavedReopenedAndChanged()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            ' Only the glass parts, the Duet kit and one more part are added, fewer than the Euro
            ' Glide test adds.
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
            ' Only door 0's width and height are checked, using the numbers worked out in the
            ' comment above.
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
                      ' Missing parts are checked again after the handle side is flipped, so the
                      ' changed unit must still find every part.
                      Assert.Equal("", String.Join(",", MissingParts(unitBOM).Distinct()))
                      Assert.DoesNotContain("ERROR", g.txtHelp.Text)
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Contains("! Door Height Required", emptyHelp)
            Assert.Contains("Check the help box for identified issues", d.Messages)
            ' Door 0's glass after the second save is 76 - 2.625 = 73.375.
            Assert.Equal("73.375", dbGlsItems(CInt(serial))(0, 11))
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>A Duet with a 24" bar on one door and a 24" bar with knob on the other takes both bars from its kit.</summary>
    <Fact>
    Public Sub B10_DuetKitKeepsBothBarsOfA24AndA24WithKnob()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            ' Only the Duet kit part is added, because this test reads the kit's instruction and
            ' saves nothing.
            AddParts("H-DUET-72-PS")
            Dim kit As String = ""
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmEuroBypass), Sub() main.mnuEuroBypass.PerformClick(), Function(f) DirectCast(f, frmEuroBypass).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroBypass)
                      g.tPO.Text = "PO-B10" : g.tBuilder.Text = "Lot 10"
                      g.txtDW.Text = "60" : g.txtDH.Text = "72"
                      g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                      g.cmbBarL.SelectedItem = "T-Bar 24" : g.cmbBarR.SelectedItem = "T-Bar 24 with Knob"
                      ' unitBOM holds groups of lines. This flattens every line of every group
                      ' into one sequence.
                      Dim lines = Enumerable.Range(0, unitBOM.ItemCount).SelectMany(Function(i) Enumerable.Range(0, unitBOM(i).ItemCount).Select(Function(j) unitBOM(i)(j)))
                      ' Single throws unless exactly one line's part starts with H-DUET-72-, so
                      ' the kit must appear once.
                      kit = lines.Single(Function(l) l.Part.StartsWith("H-DUET-72-")).instruction
                  End Sub)
            ' The kit's instruction must end with a quantity of 2 for the 24-inch bar, one for
            ' each door.
            Assert.EndsWith("; 2  24"" Single Mount Towel Bar - HA-24SMTB", kit)
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Saves a 24 x 70 direct glass lite with euro holes from frmMain and checks it in its XML
    ''' file. The test then reopens it by serial with the local file deleted, widens it to 30 and
    ''' saves again.
    ''' </summary>
    <Fact>
    Public Sub B11_DirectGlassLiteWithEuroHolesIsSavedReopenedAndChanged()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("TG38CLT", "T38EFP", "T38HS")
            Dim missing As List(Of String) = Nothing
            ' The holes form gets top distance 4, top hole 0.5 and left edge 5, the values later
            ' asserted in the saved lite.
            d.OnForm(GetType(frmDirectEuroHoles)) = Sub(f)
                                                        Dim h = DirectCast(f, frmDirectEuroHoles)
                                                        h.txtTopD.Text = "4" : h.txtTopH.Text = "0.5" : h.txtLtD.Text = "5"
                                                        h.btnSave.PerformClick()
                                                    End Sub
            Drive(d, GetType(frmDirectGlassItem), Sub() main.mnuDirectGlass.PerformClick(), Function(f) True,
                  Sub(f)
                      Dim g = DirectCast(f, frmDirectGlassItem)
                      g.txtWidth.Text = "24" : g.txtHeight.Text = "70"
                      ' WaitFor pumps messages so the Dialogs timer can answer the holes form. The
                      ' test goes on once the combo is back at index 0, or after 10 seconds.
                      g.cmbEuroHoles.SelectedIndex = 2
                      Dialogs.WaitFor(Function() g.cmbEuroHoles.SelectedIndex = 0)
                      g.bSave.PerformClick()
                      missing = MissingParts(unitBOM)
                  End Sub)
            ' Single requires exactly one such saved message. The serial is the text after its
            ' last colon, trimmed, so a message ending in ": 1234" gives 1234.
            Dim saved = d.Messages.Single(Function(m) m.StartsWith("Direct Glass order saved"))
            Dim serial As Long = CLng(saved.Substring(saved.LastIndexOf(":"c) + 1).Trim())
            Assert.Equal("", String.Join(",", missing.Distinct()))
            Assert.Equal("Direct Glass", dbConfig(serial)(ConfigData.Product))
            Assert.NotEqual("", dbReadConfigBOM(serial))
            ' The saved lite is read back from the serial's XML file in tmpPath, and Single
            ' requires that it has exactly one panel.
            Dim lite = DirectConfigOpen(tmpPath & serial & ".xml").panels.Single()
            Assert.Equal({24.0F, 70.0F, 4.0F, 0.5F, 5.0F}, {CSng(lite.panel.PanelWidth), CSng(lite.panel.PanelHeight), lite.panel.mEuroHoles.mTopDist, lite.panel.mEuroHoles.mTopHole, lite.panel.mEuroHoles.mLeftEdge})

            ' Opened again as frmSearch opens a serial (the file comes from the database), widened and saved.
            Dim bom As String = dbReadConfigBOM(serial)
            ' With the local file deleted, the file read after the next save can only be the one
            ' that save writes.
            IO.File.Delete(tmpPath & serial & ".xml")
            Drive(d, GetType(frmDirectGlassItem), Sub() openConfiguration(CStr(serial)), Function(f) True,
                  Sub(f)
                      Dim g = DirectCast(f, frmDirectGlassItem)
                      Assert.Equal("24", g.txtWidth.Text)
                      g.txtWidth.Text = "30"
                      g.bSave.PerformClick()
                  End Sub)
            lite = DirectConfigOpen(tmpPath & serial & ".xml").panels.Single()
            Assert.Equal({30.0F, 70.0F, 4.0F}, {CSng(lite.panel.PanelWidth), CSng(lite.panel.PanelHeight), lite.panel.mEuroHoles.mTopDist})
            ' dbConfigRead writes the stored copy to a separate file, so the database's width is
            ' checked apart from the local file.
            dbConfigRead(serial, tmpPath & serial & "db.xml")
            Assert.Equal(30.0F, CSng(DirectConfigOpen(tmpPath & serial & "db.xml").panels.Single().panel.PanelWidth))
            ' The stored BOM must change along with the width.
            Assert.NotEqual(bom, dbReadConfigBOM(serial))
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>Has each file dialog that the program opens take the next of paths, typed into its file name box, then Open or Save.</summary>
    Friend Shared Sub AnswerFileDialogs(d As Dialogs, paths As Queue(Of String))
        ' The key is CommonDialog's non-public nested type DialogForm, found by reflection.
        ' Dialogs therefore hands each file dialog form it sees to this handler once.
        d.OnForm(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
            Sub(f)
                ' The path goes into the only drop-down-style combo. Dequeue throws when the queue
                ' is empty, so the queue needs one path for each file dialog opened.
                f.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = paths.Dequeue()
                f.AcceptButton.PerformClick()
            End Sub
    End Sub

    ''' <summary>
    ''' Attaches two text files to an open Euro Glide through frmAttach and its file dialogs, views
    ''' one and deletes the other. The database and the copied files must then keep only the first.
    ''' </summary>
    <Fact>
    Public Sub B18_EuroGlideAttachmentsAreAddedViewedAndDeleted()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            Dim files As New Queue(Of String)
            For Each name In {"Plan", "Photo"}
                ' Session.Unique makes each file name distinct, so the attachments do not clash
                ' with files from other runs.
                files.Enqueue(tmpPath & Session.Unique(name) & ".txt")
                IO.File.WriteAllText(files.Last(), "B18 " & name)
            Next
            ' Plan is the first queued path and the one kept. Photo is the last and the one
            ' deleted.
            Dim kept As String = IO.Path.GetFileName(files.First()), dropped As String = IO.Path.GetFileName(files.Last())
            AnswerFileDialogs(d, files)
            Dim serial As Long, listed As String() = Nothing, caption As String = "", fault As Exception = Nothing
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmEuroGlide), Sub() main.mnuEuroGlide.PerformClick(), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroGlide)
                      serial = SerialNum
                      g.txtTotal.Text = "60" : g.txtDW.Text = "30" : g.txtDH.Text = "72"
                      g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                      g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                      ' frmAttach is driven from a timer of its own, so Dialogs still answers its file dialogs.
                      d.OnForm(GetType(frmAttach)) =
                          Sub(a)
                              Dim t As New Timer With {.Interval = 100}
                              AddHandler t.Tick,
                                  Sub()
                                      ' The timer is stopped first so these steps run once even
                                      ' though it would tick every 100 ms.
                                      t.Stop()
                                      Try
                                          Dim at = DirectCast(a, frmAttach)
                                          ' Each Add opens a file dialog that AnswerFileDialogs
                                          ' fills with the next queued path: Plan, then Photo.
                                          at.btnAdd.PerformClick()
                                          at.btnAdd.PerformClick()
                                          ' Column 1 of each list row holds the attachment's file
                                          ' name.
                                          listed = at.LV1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
                                          at.LV1.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = kept).Selected = True
                                          at.mnuView.PerformClick()
                                          ' The selection is cleared first so that only the
                                          ' dropped file is selected when Delete runs.
                                          at.LV1.SelectedItems.Clear()
                                          at.LV1.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = dropped).Selected = True
                                          ' The delete confirmation is answered Yes through Reply
                                          ' and kept in Messages for the check below.
                                          at.mnuDelete.PerformClick()
                                      Catch ex As Exception
                                          ' Any exception is kept and asserted to be Nothing after
                                          ' Drive, rather than being raised inside the tick
                                          ' handler.
                                          fault = ex
                                      End Try
                                      ' frmAttach is closed in every case, so its modal loop ends
                                      ' and the action on frmEuroGlide carries on.
                                      a.Close()
                                  End Sub
                              t.Start()
                          End Sub
                      g.mnuAttach.PerformClick()
                      ' The menu caption is read after frmAttach has closed, when it shows the
                      ' attachment count.
                      caption = g.mnuAttach.Text
                  End Sub)
            Assert.Null(fault)
            ' OrderBy on n <> kept puts the kept name first because False sorts before True, so
            ' the check does not depend on list order.
            Assert.Equal({kept, dropped}, listed.OrderBy(Function(n) n <> kept).ToArray())
            Assert.Contains("Are you sure you want to delete this Attachment?", d.Messages)
            Assert.Equal("Attachments(1)", caption)
            Dim rows = dbAttachItems(serial)
            Assert.Equal(1, rows.GetLength(0))
            Assert.Equal(kept, rows(0, 1))
            ' The kept attachment is copied under tmpPath as the serial, an underscore and the
            ' file name, with its text unchanged.
            Assert.Equal("B18 Plan", IO.File.ReadAllText(tmpPath & serial & "_" & kept))
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>
    ''' Exports a Euro Bypass to an XML file, changes it, then imports the same file. The import
    ''' must bring back the exported height and colour.
    ''' </summary>
    <Fact>
    Public Sub B22_EuroBypassIsExportedToAFileAndImportedBack()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("TG38CLT", "T38EFP", "T38HS", "H-DUET-72-PS", "M-P-1/2X1/2-82")
            Dim file As String = tmpPath & Session.Unique("Export") & ".xml"
            ' The same path is queued twice: once for the export's save dialog and once for the
            ' import's open dialog.
            AnswerFileDialogs(d, New Queue(Of String)({file, file}))
            Dim height As String = "", color As Integer = -1
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmEuroBypass), Sub() main.mnuEuroBypass.PerformClick(), Function(f) DirectCast(f, frmEuroBypass).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroBypass)
                      g.tPO.Text = "PO-B22" : g.tBuilder.Text = "Lot 22"
                      g.txtDW.Text = "60" : g.txtDH.Text = "72"
                      g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                      g.mnuExport.PerformClick()
                      Assert.True(IO.File.Exists(file))
                      ' Height and colour are changed after the export so that the import has
                      ' something to restore.
                      g.txtDH.Text = "76" : g.cmbColor.SelectedIndex = 1
                      g.mnuImport.PerformClick()
                      height = g.txtDH.Text : color = g.cmbColor.SelectedIndex
                  End Sub)
            Dim xml As New Xml.XmlDocument()
            xml.Load(file)
            ' The file's Configuration element names the product.
            Assert.Equal("EuroBypass", xml.DocumentElement.SelectSingleNode("Configuration").InnerText)
            ' The imported form shows the exported height of 72 and colour index 0.
            Assert.Equal({"72", "0"}, {height, CStr(color)})
            CloseMain(main)
        End Using
    End Sub

End Class
