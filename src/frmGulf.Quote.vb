' Prices, documents and quoting for an order form. collectQuotePrice picks a base price from the
' user's role and the order state, and norrevoDifference formats it along with the price with or
' without the NORREVO add-on. createPdf saves and validates the form, merges glass data for
' ordered units, then hands shared order fields to one sheet generator per pdfs value. Quoting, by
' button or project dialog, stores status 10 in MyOrder(2) and the price in MyOrder(21), and
' clears OK_toMaintain to lock the form; btnMailQuote then saves the quote PDF as an attachment
' through saveQuotePdf.
Partial Public Class frmGulf
  Inherits System.Windows.Forms.Form

  Private Function collectQuotePrice() As String
    ' The motorized add-on is priced per panel, so the NORREVO difference scales with BP_panelCount.
    Dim Motorized As Single = m3dPanel.BP_panelCount * getItemPrice("T-NORREVO-CUBE")
    Dim thisprice As Single
    ' Customer-list users get list price times multiplier when both fields are numeric, e.g. 1000
    ' × 0.5 = 500 with discount 0.5, so the result is starred. Otherwise the raw list price is
    ' used with discount 1, which also stars it.
    If RoleIsCustomerList() Then
      If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
        thisprice = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
        Return norrevoDifference(thisprice, Motorized, dbl(txtMultiplier.Text))
      Else
        thisprice = dbl(lblPrice.Text)
        Return norrevoDifference(thisprice, Motorized, 1)
      End If
    ElseIf RoleIsCustomerNet() Then
      If IsNumeric(lblPrice.Text) And IsNumeric(txtMultiplier.Text) Then
        thisprice = dbl(lblPrice.Text) * dbl(txtMultiplier.Text)
        Return norrevoDifference(thisprice, Motorized, dbl(txtMultiplier.Text))
      Else
        ' Passing 0 makes norrevoDifference fall back to unitBOM.Discount and omit the star.
        thisprice = unitBOM.BomNetPrice
        Return norrevoDifference(thisprice, Motorized, 0)
      End If
    Else
      ' Other roles: status 10 (quoted) reuses the stored quote price in MyOrder(21), status 4
      ' uses MyOrder(22), and anything else uses the live BOM net price. All three omit the
      ' discount, so none is starred.
      If MyOrder(2) = 10 Then
        thisprice = MyOrder(21)
        Return norrevoDifference(thisprice, Motorized)
      ElseIf MyOrder(2) = 4 Then
        thisprice = MyOrder(22)
        Return norrevoDifference(thisprice, Motorized)
      Else
        thisprice = unitBOM.BomNetPrice
        Return norrevoDifference(thisprice, Motorized)
      End If
    End If
  End Function

  ''' <summary>
  ''' A discount of 0 means "use unitBOM.Discount" and prints no star. Any other value is used as
  ''' given and marks the text with "*". Example: 2 panels at 150 gives DFIamount 300; at discount
  ''' 0.5 and price 1000 with NORREVO selected, it shows 1000.00 ( 850.00 without NORREVO ).
  ''' </summary>
  Private Function norrevoDifference(thisprice As Single, DFIamount As Single, Optional discount As Single = 0) As String
    Dim usediscount As Single = IIf(discount = 0, unitBOM.Discount, discount)
    Dim addiff As Single
    Dim star As String = IIf(discount = 0, "", "*")
    ' When NORREVO is selected the price already includes it, so the add-on is subtracted;
    ' otherwise it is added to show the upgraded price.
    If optNORREVO Then
      addiff = thisprice - DFIamount * usediscount
      Return thisprice.ToString("#.00") & " ( " & addiff.ToString("#.00") & " without NORREVO )" & star
    Else
      addiff = thisprice + DFIamount * usediscount
      Return thisprice.ToString("#.00") & "  ( " & addiff.ToString("#.00") & " with NORREVO )" & star
    End If
  End Function

  Private Function isProjectInGoodStatus() As Boolean
    Return True
  End Function

  Private Function createPdf(ByVal pdf As pdfs, Optional show As Boolean = True) As String
    ' Saving first means hasErrors checks the stored state; on errors the caller gets an empty
    ' filename.
    saveThis(True)
    If hasErrors(False) Then Return ""
    PB1.Image = m3dPanel.Camera.Bmp
    Dim SidemarkA As String = MyOrder(14)
    ' An empty MyOrder(15) shows "not ordered"; otherwise MyOrder(19) is formatted as M/d/yy.
    Dim PODate As String = IIf(MyOrder(15) = "", "not ordered", CDate_(MyOrder(19), "M/d/yy"))
    Dim Config As String = cmbColor.Text & " / " & cmbGlass.Text
    If gulGlazedKD = "KD Door KD Panel" Then Config = cmbColor.Text
    Dim color As String = MyOrder(20)
    Dim title1 As String = "Gulf Series Custom Ordering : "
    Dim glassLiteCount As String = dbl(MyOrder(35))
    Dim gulfDoor As String = MyOrder(38)
    Dim Cust2 As String = "(" & tCust1.Text & ") " & tCust2.Text
    Dim ShipTo As String = customer(15)
    ' Line breaks in the help text become "||", each ". " is followed by "||    ", and "ATTENTION
    ' : ||" is dropped. A leading "||" is added only when additionalNotes exists, separating the
    ' two when they are joined for the quote sheet.
    Dim notes As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") + txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
    Dim HingeSide As String = ""
    ' HingeSide stays empty when there is no door or the handle is neither left nor right.
    If Not (noDoor) Then
      If optHandleLocation = iLoc.iLeft Then HingeSide = "Shower Head Left"
      If optHandleLocation = iLoc.iRight Then HingeSide = "Shower Head Right"
    End If
    Dim doorStyle As String = IIf(theVill, 1, 0)

    ' For ordered units the stored BOM is reloaded and the in-memory GlassLite values are copied
    ' onto it before it replaces unitBOM. The loop indexes the loaded BOM by unitBOM's count, so
    ' both must have matching items.
    If Ordered_Status() Then
      'saveGlass
      Dim bom As qeBOM
      bom = loadBOM(SerialNum)
      For i As Integer = 0 To unitBOM.BomItemCount - 1
        If unitBOM(i).GlassLite IsNot Nothing Then bom(i).GlassLite = unitBOM(i).GlassLite
      Next
      unitBOM = bom
      SaveGlass(SerialNum, OK_toMaintain)
    End If

    Dim filename As String = ""
    If pdf = pdfs.Load Then
      filename = mPdfCreate.CreateLoadSheet(SerialNum, SidemarkA, Cust2, tPO.Text, tBuilder.Text, PODate, color, Config, PB1.Image, unitBOM, title1, HingeSide, ShipTo, 1)
    ElseIf pdf = pdfs.Prod Then
      filename = CreateProdSheet(SerialNum, SidemarkA, Cust2, tPO.Text, tBuilder.Text, PODate, color, Config, PB1.Image, unitBOM, title1, HingeSide, ShipTo, doorStyle, False, False)
    ElseIf pdf = pdfs.Glass Then
      filename = CreateGlassSheet_M(SerialNum, SidemarkA, Cust2, tPO.Text, tBuilder.Text, PODate, color, Config, PB1.Image, unitBOM, title1, glassLiteCount, HingeSide, ShipTo)
    ElseIf pdf = pdfs.Label Then
      filename = CreateUnitLabels(SerialNum, SidemarkA, Cust2, tPO.Text, tBuilder.Text, PODate, color, Config, PB1.Image, unitBOM, title1, ShipTo, False, False)
    ElseIf pdf = pdfs.Quote Then
      If Not (isProjectInGoodStatus()) Then Return ""
      Dim QuoteData As String() = collectQuoteData()
      Dim QuotePrice As String = collectQuotePrice()
      ' The Villages suffix is added only to quote sheets, after the other branches are passed.
      If theVill Then Config += " (The Villages)"
      filename = CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text, Config, PB1.Image, unitBOM, title1, tCust1.Text, QuoteData, QuotePrice, additionalNotes & notes)
    End If
    ' Failures opening the viewer are swallowed, so the filename is still returned.
    Try
      If show Then openLink(filename)
    Catch ex As Exception
    End Try
    Return filename
  End Function

  Private Sub btnMailQuote_Click(sender As Object, e As EventArgs) Handles btnMailQuote.Click
    saveThis(True)
    If hasErrors(False) Then Return
    If dbAttachCount(SerialNum) = 0 Then
      If MsgBox("Do you want to continue without customer original?", MsgBoxStyle.YesNo, "No Attachments") = MsgBoxResult.No Then Return
    End If

    If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
      If MsgBox("Is this a Project Quote", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
        ShowProjectDetail()
        Return
      End If
    End If

    If MsgBox("Quote this configuration ?" & vbCrLf &
              "This will lockdown all configuration options selected" & vbCrLf,
              MsgBoxStyle.YesNo, "Quote") = MsgBoxResult.No Then Return

    Dim price As Single
    ' The net price is rounded through "#.00" and converted back, e.g. 1234.567 becomes 1234.57.
    price = unitBOM.BomNetPrice.ToString("#.00")

    dbConfigQuoted(SerialNum, price)

    ' Status 10 and MyOrder(21) are what make collectQuotePrice show this stored quote price
    ' later.
    MyOrder(2) = 10
    MyOrder(21) = price
    OK_toMaintain = False
    mnuSubmit.Enabled = StatusOK_toSubmit()
    setForm_OK_toMaintain()

    ' The emailed copy is generated without opening it.
    If Programmer() Then
      If MsgBox("Email Quote Documents?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then emailQuoteOutput(tBuilder.Text, createPdf(pdfs.Quote, False))
    End If

    Dim showPdfCopy As Boolean
    If MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf &
              "View this copy",
              MsgBoxStyle.YesNo, "Show Copy") = MsgBoxResult.Yes Then showPdfCopy = True
    saveQuotePdf(showPdfCopy)
  End Sub

  Private Sub saveQuotePdf(show As Boolean)
    Dim filenpath As String = createPdf(pdfs.Quote, show)
    ' The old temp copy is deleted first because CopyFile without overwrite fails when the target
    ' exists.
    Dim fn As String() = {tmpPath, QEC_Quote}
    _kill(fn(0) & fn(1))
    My.Computer.FileSystem.CopyFile(filenpath, fn(0) & fn(1))
    dbAttachInsert(SerialNum, fn(0) & fn(1))
    ' The caption is refreshed from the database count after the insert.
    mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"
  End Sub

  Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
    ShowProjectDetail()
  End Sub

  Private Sub pnlOptions_Paint(sender As Object, e As PaintEventArgs) Handles pnlOptions.Paint
  End Sub

  Private Sub ShowProjectDetail()
    frmProjectDetail.ShowDialog()
    ' Price and saved flag are read before Dispose, which frees the dialog.
    Dim thisPrice As Single = frmProjectDetail.price
    Dim SaveProject As Boolean = frmProjectDetail.saved
    frmProjectDetail.Dispose()
    ' A saved project applies the same lockdown as a normal quote, but submit is disabled outright
    ' and the quote button is re-enabled.
    If SaveProject Then
      Project = dbProject(SerialNum)
      'Pricing
      dbConfigQuoted(SerialNum, thisPrice)

      MyOrder(2) = 10
      MyOrder(21) = thisPrice
      OK_toMaintain = False
      mnuSubmit.Enabled = False
      setForm_OK_toMaintain()
      btnQuote.Enabled = True
      btnProject.Visible = True
    End If

  End Sub

  Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
    ' Focus is passed to the next control in tab order, so the help text never keeps focus.
    Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
  End Sub

  Private Sub btnTransaction_Click(sender As Object, e As EventArgs) Handles btnTransaction.Click
    ' Serial must be set before ShowDialog for the dialog to show this unit.
    frmAssemblyStatus.Serial = SerialNum
    frmAssemblyStatus.ShowDialog()
    frmAssemblyStatus.Dispose()
  End Sub
End Class
