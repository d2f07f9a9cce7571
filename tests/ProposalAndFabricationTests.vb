Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B11 fabrication details (frmFabrication from the direct defaults) and B13 Gulf side panels (frmGulfAddPanel).</summary>
Public Class ProposalAndFabricationTests

    ''' <summary>
    ''' Goes from the main window to the customer's direct defaults, and from there to the
    ''' fabrication detail, to change the hole span of the "B - Heavy Duty MM" hinge. It checks that
    ''' a span wider than the cutout is refused. It also checks that mPacific.B_HD_MM is left as it
    ''' was once the windows close, and that the new span is found only by loading the customer's
    ''' direct defaults again.
    ''' </summary>
    <Fact>
    Public Sub B11_FabricationDetailIsKeptInTheCustomersDirectDefaults()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        ' Kept so the assertion after the windows close and the Finally block can both compare
        ' against the value the program started with.
        Dim before As String = mPacific.B_HD_MM
        Dim help As New List(Of String)
        Dim saveOff As Boolean
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Try
                ' The condition passed with the form waits until tCust1 shows the customer, so the
                ' defaults window has loaded that customer before the fabrication button is
                ' pressed.
                Drive(d, GetType(frmDirectDefaults), Sub() main.mnuDirectDefaults.PerformClick(), Function(f) DirectCast(f, frmDirectDefaults).tCust1.Text <> "",
                      Sub(f)
                          Dim dd = DirectCast(f, frmDirectDefaults)
                          Drive(d, GetType(frmFabrication), Sub() dd.btnFabDetail.PerformClick(), Function(x) True,
                                Sub(x)
                                    Dim fab = DirectCast(x, frmFabrication)
                                    fab.cmbType.SelectedItem = "Hinges"
                                    fab.cmbHinge.SelectedItem = "B - Heavy Duty MM"
                                    ' A hole span wider than the cutout gets its message and Save is turned off.
                                    d.Reply = DialogResult.No
                                    ' GotFocus, then new text, then Validating: the same order a
                                    ' user makes by tabbing into the box, typing and tabbing out,
                                    ' so the form's validation runs on the typed value.
                                    Raise(fab.txtHoleSpan, "OnGotFocus")
                                    fab.txtHoleSpan.Text = "4"
                                    Raise(fab.txtHoleSpan, "OnValidating", New ComponentModel.CancelEventArgs())
                                    ' Read right after the refused span and before the valid one,
                                    ' because the valid span is expected to turn Save back on.
                                    saveOff = Not fab.btnSave.Enabled
                                    Raise(fab.txtHoleSpan, "OnGotFocus")
                                    ' 2.5 is typed after the refused 4, and it is the value the
                                    ' saved defaults are expected to hold.
                                    fab.txtHoleSpan.Text = "2.5"
                                    Raise(fab.txtHoleSpan, "OnValidating", New ComponentModel.CancelEventArgs())
                                    ' OK answers whatever the save raises, in place of the No used
                                    ' for the refused span.
                                    d.Reply = DialogResult.OK
                                    fab.btnSave.PerformClick()
                                End Sub)
                          ' The direct defaults are saved only after the fabrication window has
                          ' been driven and closed, so the new span goes out with the customer's
                          ' defaults.
                          dd.btnSave.PerformClick()
                      End Sub)
                Assert.Contains("Hole Span can not be greater than Cutout Span", d.Messages)
                Assert.True(saveOff)
                ' The program's own settings are back; the customer's defaults hold the new span.
                Assert.Equal(before, mPacific.B_HD_MM)
                ' Reloads the saved defaults into mPacific, so B_HD_MM now shows what was stored
                ' for this customer; the expected list holds the 2.5 that was typed.
                loadCustomerDirectDefaults(cust, New Button(), True)
                Assert.Equal("1.5625, 0.625, 2.5, 1.8125, 3", mPacific.B_HD_MM)
            Finally
                ' Restores the program-wide value even when an assertion fails, so later tests
                ' start from the same hinge list.
                mPacific.B_HD_MM = before
                CloseMain(main)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Builds a Gulf configuration with an inline panel on the right and a return on the left,
    ''' edits the return's angle from its label, and saves. It then reopens the saved serial and
    ''' reads both panels back from mPacific.
    ''' </summary>
    <Fact>
    Public Sub B13_GulfPanelsAddedAndEditedAreSavedWithTheConfiguration()
        Session.SignInAdmin()
        Dim cust As String = NewCustomer()
        Using d As New Dialogs()
            Dim main = OpenMain(d, cust)
            Try
                Dim serial As Long
                ' At most two passes. When the first pass finds parts of unitBOM missing, it skips
                ' Save, adds those parts, and the second pass builds the same configuration again.
                For pass = 1 To 2
                    Dim missing As New List(Of String)
                    ' Yes answers the confirmations the Gulf window raises while it is driven.
                    d.Reply = DialogResult.Yes
                    Drive(d, GetType(frmGulf), Sub() main.mnuGulf.PerformClick(), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                          Sub(f)
                              Dim g = DirectCast(f, frmGulf)
                              ' Captured when the form opens, so the configuration can be reopened
                              ' by this serial after the loop.
                              serial = SerialNum
                              g.tPO.Text = Session.Unique("PO") : g.tBuilder.Text = "Lot 13"
                              g.cmbColor.SelectedIndex = 0 : g.cmbGlass.SelectedIndex = 0 : g.cmbDoor.SelectedIndex = 0
                              ' 72 overall with a 48 door leaves 72 - 48 = 24 for the inline right
                              ' panel, which is the width asserted after it is added.
                              Enter(g.txtTotal, "72") : Enter(g.txtDW, "48") : Enter(g.txtDH, "70")
                              ' An inline panel on the right takes the rest of the opening.
                              d.OnForm(GetType(frmGulfAddPanel)) = Sub(a)
                                                                       Dim p = DirectCast(a, frmGulfAddPanel)
                                                                       p.cmbPanels.SelectedItem = "Full Panel - Inline"
                                                                       p.btnSave.PerformClick()
                                                                   End Sub
                              g.btnAddRightPanel.PerformClick()
                              Assert.Equal(24, CSng(mPacific.RightPanel(0).pWidth))
                              ' A return on the left: its width left as "A" gets the form's message, then 20 is typed.
                              Drive(d, GetType(frmGulfAddPanel), Sub() g.btnAddLeftPanel.PerformClick(), Function(a) True,
                                    Sub(a)
                                        Dim p = DirectCast(a, frmGulfAddPanel)
                                        p.cmbPanels.SelectedItem = "Full Panel - Return"
                                        ' The first Save runs with the width still as "A", which
                                        ' brings up the form's message; 20 is then typed and a Tab
                                        ' key-up is raised before saving again.
                                        p.btnSave.PerformClick()
                                        p.txtPW.Text = "20"
                                        Raise(p, "OnKeyUp", New KeyEventArgs(Keys.Tab))
                                        p.btnSave.PerformClick()
                                    End Sub)
                              Assert.Contains("Please review the help feedback panel for issues needing attention.", d.Messages)
                              ' The return edited from its label: 135 degrees.
                              d.OnForm(GetType(frmGulfAddPanel)) = Sub(a)
                                                                       Dim p = DirectCast(a, frmGulfAddPanel)
                                                                       Assert.Equal("20", p.txtPW.Text)
                                                                       p.cmbReturn.SelectedIndex = 1
                                                                       p.btnSave.PerformClick()
                                                                   End Sub
                              ' A left mouse-down on lblL1 reopens the left panel; the handler
                              ' registered above checks that it shows the saved width of 20.
                              Raise(g.lblL1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                              ' Parts of unitBOM that are not in the parts data are collected;
                              ' Save is pressed only when none are missing.
                              missing.AddRange(MissingParts(unitBOM))
                              If missing.Count = 0 Then g.btnSave.PerformClick()
                          End Sub)
                    If missing.Count = 0 Then Exit For
                    ' Distinct because the same part can appear more than once in the bill of
                    ' materials.
                    AddParts(missing.Distinct().ToArray())
                Next
                ' Opened again, the configuration has both panels as they were saved.
                Dim shown As String = ""
                ' Opens the saved configuration by its serial, and the Gulf window loads its
                ' panels into mPacific.LeftPanel and RightPanel.
                Drive(d, GetType(frmGulf), Sub() openConfiguration(CStr(serial)), Function(f) DirectCast(f, frmGulf).tCust1.Text <> "",
                      Sub(f)
                          Dim l = mPacific.LeftPanel(0)
                          Dim r = mPacific.RightPanel(0)
                          ' Joins name, width and angle of the left panel with the name and width
                          ' of the right one, so a single assertion covers all five values.
                          shown = $"{l.pName};{l.pWidth};{l.pAngle};{r.pName};{r.pWidth}"
                      End Sub)
                Assert.Equal("Full Panel - Return;20;135;Full Panel - Inline;24", shown)
            Finally
                CloseMain(main)
            End Try
        End Using
    End Sub

End Class
