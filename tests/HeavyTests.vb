Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>B2 Pacific heavy glass (frmHeavy) from frmMain.</summary>
Public Class HeavyTests

    ''' <summary>A new heavy glass unit from frmMain's menu, the customer picked in frmCustomer.</summary>
    Private Shared Sub NewHeavy(d As Dialogs, main As frmMain, cust As String, work As Action(Of frmHeavy))
        PickCustomer(d, cust)
        DriveAlone(Of frmHeavy)(Sub() main.mnuHeavy.PerformClick(), Function(h) h.tCust1.Text <> "", work)
    End Sub

    <Fact>
    Public Sub B2_HeavyGlassIsConfiguredSavedPrintedReopenedAndChanged()
        Dim cust As String = PacificSetup()
        Dim serial As Long
        Using d As New Dialogs()
            Dim main As New frmMain()
            main.Show()
            Try
                NewHeavy(d, main, cust,
                    Sub(h)
                        Assert.Equal(cust, h.tCust1.Text)
                        BuildUnit(d, h)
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
                DriveAlone(Of frmHeavy)(Sub()
                          SerialNum = serial
                          QE_Creator.My.MyProject.Forms.frmHeavy.ShowDialog()
                          QE_Creator.My.MyProject.Forms.frmHeavy.Dispose()
                      End Sub, Function(h) h.tCust1.Text <> "",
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

End Class
