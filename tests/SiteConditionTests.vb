Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B15 site conditions entered from the Euro Glide configurator: the fixed panel's notch (frmEuroNotch, its level in frmOutage) and the door hanging below the curb (frmEuroDoorLower).</summary>
Public Class SiteConditionTests

    <Fact>
    Public Sub B15_EuroNotchAndDoorBelowCurbChangeTheGlass()
        Using d As New Dialogs()
            Dim cust As String = ""
            Dim main = OpenMain(d, cust)
            AddParts("H-DGST-72-PS", "H-DGSHK-PS", "H-DGBC-PS", "M-P-EGB", "HA-18SMTB-S", "HA-KCSM-S", "TG38CLT", "T38EFP", "T38HS", "T38OS", "E-UCD38-S-144")
            Dim serial As Long, help As String = "", glass(,) As String = Nothing
            d.Reply = DialogResult.Yes
            Drive(d, GetType(frmEuroGlide), Sub() main.mnuEuroGlide.PerformClick(), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroGlide)
                      serial = SerialNum
                      g.tPO.Text = "PO-B15" : g.tBuilder.Text = "Lot 15"
                      g.txtTotal.Text = "60" : g.txtDW.Text = "30" : g.txtDH.Text = "72"
                      g.cmbDoor.SelectedIndex = 0 : g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0
                      g.cmbPanelInstallB.SelectedIndex = 0 : g.cmbPanelInstallW.SelectedIndex = 0
                      Drive(d, GetType(frmEuroNotch), Sub() Raise(g.lblNchFixed, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)), Function(x) True,
                            Sub(x)
                                Dim n = DirectCast(x, frmEuroNotch)
                                n.txtBW.Text = "0.25" : n.txtBH.Text = "6"
                                n.btnSave.PerformClick()
                                Assert.True(n.Visible)
                                n.txtBW.Text = "4"
                                Drive(d, GetType(frmOutage), Sub() Raise(n.lblLev2, "OnClick"), Function(o) True,
                                      Sub(o)
                                          Dim u = DirectCast(o, frmOutage)
                                          u.cmbOutage.SelectedItem = "Rise" : u.cmbOutageVal.SelectedItem = "1/4"
                                          u.btnOK.PerformClick()
                                      End Sub)
                                Assert.Equal("Rise 1/4", n.lblLev2.Text)
                                n.btnSave.PerformClick()
                            End Sub)
                      Drive(d, GetType(frmEuroDoorLower), Sub() g.mnuDoorLower.PerformClick(), Function(x) True,
                            Sub(x)
                                Dim l = DirectCast(x, frmEuroDoorLower)
                                l.cmbVal.SelectedItem = 0.25
                                l.btnSave.PerformClick()
                            End Sub)
                      help = g.txtHelp.Text
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Contains("! Enter Buttress Width greater than 1/2.", String.Join(vbLf, d.Messages))
            Assert.DoesNotContain("ERROR", help)
            Assert.DoesNotContain("!", help)
            ' Door 72 less the 3/8 below it, 1/4 of which it hangs below the curb: 71 7/8. Fixed panel 60 - 30 + 2 = 32 above
            ' the notch less the 5/16 Hi channel, plus the 4 seat (+ 5/16 base - 5/16 wall): 35 11/16, 72 - 5/16 high.
            glass = dbGlsItems(CInt(serial))
            Assert.Equal({"30", "71.875", "35.6875", "71.6875"}, {glass(0, 10), glass(0, 11), glass(1, 10), glass(1, 11)})

            ' Reopened, both forms show what was saved; their Reset takes the notch and the lowering away again.
            Dim shown As String = ""
            Drive(d, GetType(frmEuroGlide), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmEuroGlide).tCust1.Text <> "",
                  Sub(f)
                      Dim g = DirectCast(f, frmEuroGlide)
                      Drive(d, GetType(frmEuroNotch), Sub() Raise(g.lblNchFixed, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)), Function(x) True,
                            Sub(x)
                                Dim n = DirectCast(x, frmEuroNotch)
                                shown = n.txtBW.Text & " " & n.txtBH.Text & " " & n.lblLev2.Text
                                Raise(n.lblReset, "OnClick")
                            End Sub)
                      Drive(d, GetType(frmEuroDoorLower), Sub() g.mnuDoorLower.PerformClick(), Function(x) True,
                            Sub(x)
                                Dim l = DirectCast(x, frmEuroDoorLower)
                                shown &= " " & l.cmbVal.Text
                                Raise(l.lblReset, "OnClick")
                            End Sub)
                      g.btnSave.PerformClick()
                  End Sub)
            Assert.Equal("4 6 Rise 1/4 0.25", shown)
            glass = dbGlsItems(CInt(serial))
            Assert.Equal({"30", "71.625", "31.6875", "71.6875"}, {glass(0, 10), glass(0, 11), glass(1, 10), glass(1, 11)})
            CloseMain(main)
        End Using
    End Sub

    ''' <summary>The corners of pnl's DXF outline, x and y in turn, to the 1/10000, after pnl is drawn.</summary>
    Private Shared Function Outline(pnl As cDrawClippedRight) As Double()
        Using bmp As New Bitmap(400, 600), g As Graphics = Graphics.FromImage(bmp)
            pnl.DrawPanel(g)
        End Using
        Dim file As String = tmpPath & Session.Unique("Clip") & ".dxf"
        pnl.BuildDXF(file, False)
        Dim lines = IO.File.ReadAllLines(file).ToList()
        Dim shape = lines.Skip(lines.LastIndexOf("PanelShape")).TakeWhile(Function(l) l <> "  0").ToList()
        Return Enumerable.Range(0, shape.Count - 1).Where(Function(i) shape(i) = " 10" OrElse shape(i) = " 20").Select(Function(i) Math.Round(dbl(shape(i + 1)), 4)).ToArray()
    End Function

    ''' <summary>A 36 x 72 right panel clipped 6 x 8 at its top right corner, its top 1/4 out of level and its right edge 1/2 out of
    ''' plumb: its DXF outline (turned a quarter) takes both outages, scaled over the unclipped edges to 5/16 and 9/16; the top
    ''' then set level again takes its outage away.</summary>
    <Fact>
    Public Sub B15_ClippedPanelOutlineTakesBothOutages()
        Dim pnl As New cDrawClippedRight With {.PanelWidth = 36, .PanelHeight = 72, .clippedWidth = 6, .clippedHeight = 8, .LevelTop = 0.25, .PlumbR = 0.5,
            .GlassThick = "38", .GlassColor = "Clear", .Quantity = 1}
        Assert.Equal({72, 0, 0, 0, 0.3125, 36.5625, 72, 36}, Outline(pnl))
        pnl.LevelTop = 0
        Assert.Equal({72, 0, 0, 0, 0, 36.5625, 72, 36}, Outline(pnl))
    End Sub

    ''' <summary>Clipped panels with a 1/2 handle hole 3 from the edge are 2 3/4 from the hole at least; the handle moved
    ''' to 4 from the edge, 3 3/4.</summary>
    <Fact>
    Public Sub B15_ClippedPanelHoleMinFollowsAMovedHandle()
        Dim left As New cDrawClippedLeft With {.PanelWidth = 36, .PanelHeight = 72}
        Dim right As New cDrawClippedRight With {.PanelWidth = 36, .PanelHeight = 72}
        left.mHandles.mHandleFromBtm = 36 : left.mHandles.mHandleFromEdge = 3 : left.mHandles.mHoleSize = 0.5
        right.mHandles = left.mHandles
        Assert.Equal({2.75F, 2.75F}, {left.holeMin, right.holeMin})
        left.mHandles.mHandleFromEdge = 4 : right.mHandles.mHandleFromEdge = 4
        Assert.Equal({3.75F, 3.75F}, {left.holeMin, right.holeMin})
    End Sub

End Class
