Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B2 Pacific heavy glass (frmHeavy) from frmMain.</summary>
Public Class HeavyTests

    ''' <summary>A customer of the admin's branch, the glass part the unit prices and the hinge row it takes.</summary>
    Private Shared Function Setup() As String
        Session.SignInAdmin()
        If dbGetPartinfo("TG38CLT")(0) Is Nothing Then dbAddPart("TG38CLT", "TG38CLT part", "", "EA", 8, 0, "", "", "", 0, 1, "", 0, "", 0, 0, 0)
        ' The hinge catalogue has no maintenance form in the program: its row goes in as the catalogue load would.
        Dim con As String = CStr(GetType(mDataSQL).GetMethod("sCon", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
        Using c As New SqlClient.SqlConnection(con)
            c.Open()
            Using cmd As New SqlClient.SqlCommand("INSERT INTO tbl_hinges (prefix, name, type, duty, face, back, cutout, cutcode, SL) SELECT @p, 'Lincoln', 'Hinge', 'Heavy Duty', 'Square', 'Short Plate', 'Standard', 'A', 'X' WHERE NOT EXISTS (SELECT 1 FROM tbl_hinges WHERE prefix = @p)", c)
                cmd.Parameters.AddWithValue("@p", "HI-HDLSQSP")
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim v(21) As String
        For i = 0 To 21 : v(i) = "" : Next
        v(0) = CStr(New Random().Next(100000, 999999))
        v(1) = Unique("Cust")
        v(2) = "Test Co"
        v(3) = MyUser(UserData.Location)
        v(7) = "buyer@example.com"
        v(8) = "1" : v(9) = "1" : v(10) = "1"
        dbInsertCustomer(v)
        Return v(0)
    End Function

    ''' <summary>Runs open (which shows frmHeavy modally); once it holds a customer and no other window is open, runs work on it from a timer, then closes it.</summary>
    Private Shared Sub Drive(open As Action, work As Action(Of frmHeavy))
        Dim err As Exception = Nothing
        Dim poll As New Timer With {.Interval = 100}
        Dim calm As Integer
        AddHandler poll.Tick, Sub()
                                  Dim f = Application.OpenForms.OfType(Of frmHeavy)().FirstOrDefault()
                                  If f Is Nothing OrElse Not f.Visible OrElse Application.OpenForms.Count > 2 OrElse f.tCust1.Text = "" Then
                                      calm = 0
                                      Return
                                  End If
                                  calm += 1
                                  If calm < 4 Then Return
                                  poll.Stop()
                                  Try
                                      work(f)
                                  Catch ex As Exception
                                      err = ex
                                  End Try
                                  If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                              End Sub
        poll.Start()
        open()
        poll.Dispose()
        If err IsNot Nothing Then Throw New Exception("in frmHeavy: " & err.ToString, err)
    End Sub

    ''' <summary>Types a value the way a user does: text, then focus out.</summary>
    Private Shared Sub Enter(box As Control, value As String)
        box.Text = value
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>A new heavy glass unit from frmMain's menu, the customer picked in frmCustomer.</summary>
    Private Shared Sub NewHeavy(d As Dialogs, main As frmMain, cust As String, work As Action(Of frmHeavy))
        d.OnForm(GetType(frmCustomer)) = Sub(f)
                                             Dim c = CType(f, frmCustomer)
                                             c.txtSearch.Text = cust
                                             c.btnOK.PerformClick()
                                         End Sub
        d.OnForm(GetType(frmNORREVO)) = Sub(f) CType(f, frmNORREVO).btnNORREVOOk.PerformClick()
        Drive(Sub() main.mnuHeavy.PerformClick(), work)
    End Sub

    <Fact>
    Public Sub B2_HeavyGlassIsConfiguredSavedPrintedReopenedAndChanged()
        Dim cust As String = Setup()
        Dim serial As Long
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                NewHeavy(d, main, cust,
                    Sub(h)
                        Assert.Equal(cust, h.tCust1.Text)
                        d.OnForm(GetType(frmAddPanel)) = Sub(f)
                                                             Dim a = CType(f, frmAddPanel)
                                                             a.cmbPanels.SelectedItem = "Full Panel - Inline"
                                                             a.btnSave.PerformClick()
                                                         End Sub
                        h.cmbColor.SelectedItem = "Silver"
                        h.cmbGlass.SelectedItem = "Clear"
                        h.cmbOptionTop.SelectedItem = "To Header"
                        h.cmbOptionGL.SelectedItem = "3/8 Unit"
                        Enter(h.txtTotal, "60")
                        Enter(h.txtDW, "28")
                        Enter(h.txtDH, "72")
                        Enter(h.txtUH, "72")
                        Enter(h.tPO, "PO1")
                        Enter(h.tBuilder, "Builder Lot 1")
                        h.btnAddRightPanel.PerformClick()
                        h.cmbPanelInstallB.SelectedItem = "Hi Channel"
                        h.cmbPanelInstallW.SelectedItem = "Hi Channel"
                        Console.WriteLine("B2 help=" & h.txtHelp.Text & " price=" & h.lblPrice.Text & " hinge=" & h.lblHingeInfo.Text)
                        Assert.Equal("Full Panel - Inline", h.lblR1.Text)
                        Assert.Equal("", h.txtHelp.Text)
                        Assert.True(dbl(h.lblPrice.Text) > 0, h.lblPrice.Text)
                        d.Reply = DialogResult.Yes
                        h.btnSave.PerformClick()
                        serial = SerialNum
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
                Assert.Equal(2, dbGlsItems(serial).GetLength(0))
                Assert.NotNull(loadBOM(serial))
                Dim doorWidth As Double = dbl(dbGlsItems(serial)(0, 10))
                ' Opened again as openConfiguration opens a configurator, changed and saved.
                Drive(Sub()
                          SerialNum = serial
                          QE_Creator.My.MyProject.Forms.frmHeavy.ShowDialog()
                          QE_Creator.My.MyProject.Forms.frmHeavy.Dispose()
                      End Sub,
                    Sub(h)
                        Assert.Equal(CStr(serial), h.ssSerial.Text)
                        Assert.Equal("Full Panel - Inline", h.lblR1.Text)
                        Assert.Equal("28", h.txtDW.Text)
                        Enter(h.txtTotal, "62")
                        Enter(h.txtDW, "30")
                        Assert.Equal("", h.txtHelp.Text)
                        h.btnSave.PerformClick()
                    End Sub)
                Assert.Equal(doorWidth + 2, dbl(dbGlsItems(serial)(0, 10)))
            Finally
                main.Close()
                Application.DoEvents()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub B2_EmptyRequiredFieldsGetTheConfiguratorsMessages()
        Dim cust As String = Setup()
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
                main.Close()
                Application.DoEvents()
            End Try
        End Using
    End Sub

End Class
