' Builds the order's PDF sheets (load, production, glass, label, quote) from form fields, the
' MyOrder record and the unit BOM, and runs the quote workflow. createPdf saves the form first and
' stops on validation errors. It then refreshes the BOM from storage for ordered units and hands
' everything to the mPdfCreate builder chosen by the sheet kind. btnMailQuote_Click either goes
' the project route through ShowProjectDetail or records the net price itself. Both routes set the
' same MyOrder status and price slots and clear OK_toMaintain. saveQuotePdf then regenerates the
' quote PDF and stores a copy as an attachment for SerialNum.
Imports System.IO
Imports System.Net.Mail

Partial Public Class frmCarHybrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the price plus the alternate price with the NORREVO share moved to the other side. For
    ''' example, price 100, NORREVO 20 and discount 0.5 give "100.00 ( 90.00 without NORREVO )" when optNORREVO
    ''' is set. A discount of 0 falls back to unitBOM.Discount, and an explicit discount adds a
    ''' trailing "*".
    ''' </summary>
    Private Function norrevoDifference(thisprice As Single, DFIamount As Single, Optional discount As Single = 0.0) As String
        ' A discount of 0 selects unitBOM.Discount, so an explicit zero discount cannot be
        ' requested. IIf evaluates both branches, so unitBOM.Discount is read even when a discount
        ' is passed.
        Dim discountValue As Single = IIf(discount = 0, unitBOM.Discount, discount)
        Dim starDiscount As String = IIf(discount = 0, "", "*")
        If optNORREVO Then
            Dim priceLessNorrevo As Single = thisprice - (DFIamount * discountValue)
            Return thisprice.ToString("#.00") & " ( " & (priceLessNorrevo).ToString("#.00") & " without NORREVO )" & starDiscount
        Else
            ' With optNORREVO off, price 100, NORREVO 20 and discount 0.5 give "100.00  ( 110.00
            ' with NORREVO )". This branch puts two spaces before the bracket. The "#.00" format
            ' drops the leading zero, so 0.5 prints as ".50".
            Dim priceWithNorrevo As Single = thisprice + (DFIamount * discountValue)
            Return thisprice.ToString("#.00") & "  ( " & (priceWithNorrevo).ToString("#.00") & " with NORREVO )" & starDiscount
        End If
    End Function
    Private Function isProjectInGoodStatus() As Boolean
        ' Always returns True, so the guard in the quote branch of createPdf never ends it early.
        Return True
    End Function
    Private Function createPdf(pdf As mPdfCreate.pdfs, Optional show As Boolean = True) As String
        ' The form is saved before validation, and on errors the caller gets an empty path instead
        ' of a file.
        saveThis(True)
        If hasErrors(False) Then Return ""
        ' Copies the current 3D view into PB1, and every sheet builder takes PB1.Image as its
        ' picture.
        PB1.Image = m3dPanel.Camera.Bmp
        Dim UnitPONumber As String = MyOrder(iUnitName)
        Dim FinishDate As String = IIf(MyOrder(iFinished) = "", "not ordered", CDate_(MyOrder(iFinished), "M/d/yy"))

        Dim ColorGlass As String = cmbColor.Text & " / " & cmbGlass.Text
        ' "Glass Only" keeps just the glass text and "Hardware Only" keeps just the color. Any
        ' other choice keeps "color / glass".
        If optGlazedKD = optLabel.iGlassOnly Then ColorGlass = cmbGlass.Text Else If optGlazedKD = optLabel.iHardwareOnly Then ColorGlass = cmbColor.Text
        Dim CarHybridTitle As String = "Car-Hybrid Series Custom Ordering : "
        Dim openingTitle As String = MyOrder(iSizeTitle)
        Dim Price2 As String = dbl(MyOrder(iPrice2))
        Dim ContractName As String = (MyOrder(iShip))
        Dim ContractNumber As String = "(" & tCust1.Text & ") " & tCust2.Text
        Dim Notes As String = customer(iSpecialinstruction)
        ' Turns line breaks and sentence ends into "||" break markers and removes a leading
        ' "ATTENTION : " heading. For example, "ATTENTION : " + CRLF + "Check size. Call" becomes
        ' "Check size. ||    Call". A leading "||" is added only when additionalNotes has text,
        ' separating the two in the quote notes.
        Dim Help As String = IIf(txtHelp.Text <> "", IIf(additionalNotes <> "", "||", "") &
                txtHelp.Text.Replace(vbCrLf, "||").Replace(". ", ". ||    ").Replace("ATTENTION : ||", ""), "")
        Dim DoorHW As String = ""
        ' The hinge side is the opposite of the handle side. Without a door the text stays blank.
        If noDoor = False Then
            If optHandleLocation = m3dPanel.iLoc.iLeft Then DoorHW = "Hinge Right"
            If optHandleLocation = m3dPanel.iLoc.iRight Then DoorHW = "Hinge Left"
        End If

        ' Ordered units reload the stored BOM but keep the in-memory glass lites, matched by
        ' index. This needs the reloaded BOM to have at least unitBOM.BomItemCount items.
        If Ordered_Status() Then
            Dim tmpBom As qeBOM = loadBOM(SerialNum)
            For i As Integer = 0 To unitBOM.BomItemCount - 1
                If unitBOM(i).GlassLite IsNot Nothing Then tmpBom(i).GlassLite = unitBOM(i).GlassLite
            Next
            unitBOM = tmpBom
            SaveGlass(SerialNum, OK_toMaintain)
        End If
        Dim file As String = ""
        ' Only the builder matching pdf runs. A value matching none leaves file as "".
        If pdf = mPdfCreate.pdfs.Load Then file = mPdfCreate.CreateLoadSheet(SerialNum, UnitPONumber, ContractNumber, tPO.Text, tBuilder.Text,
                        FinishDate, openingTitle, ColorGlass, PB1.Image, unitBOM, CarHybridTitle, DoorHW, Notes, 1)
        If pdf = mPdfCreate.pdfs.Prod Then file = mPdfCreate.CreateProdSheet(SerialNum, UnitPONumber, ContractNumber, tPO.Text, tBuilder.Text,
                        FinishDate, openingTitle, ColorGlass, PB1.Image, unitBOM, CarHybridTitle, DoorHW, Notes, "0", False, False)
        If pdf = mPdfCreate.pdfs.Glass Then file = mPdfCreate.CreateGlassSheet_M(SerialNum, UnitPONumber, ContractNumber, tPO.Text, tBuilder.Text,
                        FinishDate, openingTitle, ColorGlass, PB1.Image, unitBOM, CarHybridTitle, Price2, DoorHW, Notes)
        If pdf = mPdfCreate.pdfs.Label Then file = mPdfCreate.CreateUnitLabels(SerialNum, UnitPONumber, ContractNumber, tPO.Text, tBuilder.Text,
                        FinishDate, openingTitle, ColorGlass, PB1.Image, unitBOM, CarHybridTitle, Notes, False, False)
        If pdf = mPdfCreate.pdfs.Quote Then
            If isProjectInGoodStatus() = False Then
                Return ""
            End If

            Dim QTY_YEAR_LT As String()
            Dim PRICING As String
            QTY_YEAR_LT = collectQuoteData()
            PRICING = collectQuotePrice()
            file = mPdfCreate.CreateQuoteSheet(SerialNum, tCust2.Text, tPO.Text, tBuilder.Text,
                ColorGlass, PB1.Image, unitBOM,
                CarHybridTitle, tCust1.Text,
                QTY_YEAR_LT, PRICING,
                additionalNotes & Help)

        End If

        ' Failures to open the file are ignored, so the path is still returned.
        Try
            If show Then openLink(file)
        Catch ex As Exception

        End Try
        Return file

    End Function

    ' Positions in MyOrder (view_config) and in the customer record that the sheets read.
    Private Const iUnitName As Integer = 14
    Private Const iSpecialinstruction As Integer = 15
    Private Const iFinished As Integer = 19
    Private Const iSizeTitle As Integer = 20
    Private Const iPrice2 As Integer = 35
    Private Const iShip As Integer = 38

    ''' <summary>
    ''' The optGlazedKD build choices that change the finish text.
    ''' </summary>
    Private Class optLabel
        Public Const iGlassOnly As String = "Glass Only"
        Public Const iHardwareOnly As String = "Hardware Only"
    End Class

    Public Enum HybTopOpt
        OpenTop
        Sleeve
        Header
        Soffit_Uchan
        Soffit_Clamp
        Soffit_Clip
    End Enum
    Private Sub btnMailQuote_Click(sender As Object, e As EventArgs) Handles btnMailQuote.Click
        saveThis(True)
        If hasErrors(False) Then Return

        ' With no attachments stored for the unit, the user must confirm before quoting goes on.
        If dbAttachCount(SerialNum) = 0 Then
            If MsgBox("Do you want to continue without customer original?", vbYesNo, "No Attachments") = vbNo Then Return
        End If

        ' Only admins, or CSRs whose MyUser(23) is "1", get the project-quote option. Accepting it
        ' hands recording to ShowProjectDetail and skips the rest of this handler.
        If RoleIsAdmin() Or (RoleIsCSR() And MyUser(23) = "1") Then
            If MsgBox("Is this a Project Quote", vbYesNo) = vbYes Then
                ShowProjectDetail()
                Return
            End If
        End If

        If MsgBox("Quote this configuration ?" & vbCrLf & "This will lockdown all configuration options selected" & vbCrLf, vbYesNo, "Quote") = vbNo Then Return
        ' Formatting to "#.00" and converting back to Single rounds the price to cents, for
        ' example 123.456 becomes 123.46.
        Dim qprice As Single = unitBOM.BomNetPrice.ToString("#.00")
        dbConfigQuoted(SerialNum, qprice)
        ' Status "10" and the quoted price in slot 21 match what ShowProjectDetail writes, so both
        ' quote routes leave MyOrder alike.
        MyOrder(2) = "10"
        MyOrder(21) = qprice
        ' The lock is set before mnuSubmit and the form controls are refreshed.
        OK_toMaintain = False
        mnuSubmit.Enabled = StatusOK_toSubmit()
        setForm_OK_toMaintain()

        If Programmer() Then
            If MsgBox("Email Quote Documents?", vbYesNo) = vbYes Then
                ' Only for Programmer() users. The quote PDF is built without being opened and
                ' passed to the mailer.
                emailQuoteOutput(tBuilder.Text, createPdf(mPdfCreate.pdfs.Quote, False))
            End If
        End If
        Dim showCopy As Boolean
        If MsgBox("A copy of the Quote PDF can be found in attachments" & vbCrLf & "View this copy", vbYesNo, "Show Copy") = vbYes Then showCopy = True Else showCopy = False
        ' The quote PDF is generated again here, independent of any emailed copy.
        saveQuotePdf(showCopy)


    End Sub
    Private Sub saveQuotePdf(show As Boolean)
        Dim file As String = createPdf(mPdfCreate.pdfs.Quote, show)
        Dim path As String = tmpPath & QEC_Quote
        ' The old copy is deleted first because CopyFile without an overwrite flag throws when the
        ' target exists.
        _kill(path)
        My.Computer.FileSystem.CopyFile(file, path)
        dbAttachInsert(SerialNum, path)
        ' The caption is recounted from the database so it includes the new attachment.
        mnuAttach.Text = "Attachments(" & dbAttachCount(SerialNum) & ")"

    End Sub
    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
        ShowProjectDetail()
    End Sub

    Private Sub lblFace_Click(sender As Object, e As EventArgs) Handles lblFace.Click

    End Sub
    Private Sub ShowProjectDetail()
        frmProjectDetail.ShowDialog()
        ' The dialog's results are read before Dispose releases the form instance.
        Dim p As Single = frmProjectDetail.price
        Dim s As Boolean = frmProjectDetail.saved
        frmProjectDetail.Dispose()
        ' Nothing is recorded unless the dialog reports a save. Project is reloaded so the form
        ' holds the saved detail.
        If s = True Then
            Project = dbProject(SerialNum)

            dbConfigQuoted(SerialNum, p)
            MyOrder(2) = "10"
            MyOrder(21) = p
            OK_toMaintain = False
            ' Unlike the single-unit route, submission is switched off outright instead of going
            ' through StatusOK_toSubmit.
            mnuSubmit.Enabled = False
            setForm_OK_toMaintain()
            btnQuote.Enabled = True
            btnProject.Visible = True

        End If
    End Sub
    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        ' txtHelp never keeps focus; it passes focus forward to the next tab stop without
        ' wrapping, which keeps the help text read-only in practice.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    Private Sub btnTransaction_Click(sender As Object, e As EventArgs) Handles btnTransaction.Click
        ' The serial must be set before the modal dialog opens so it shows this unit.
        frmAssemblyStatus.Serial = SerialNum
        frmAssemblyStatus.ShowDialog()
        frmAssemblyStatus.Dispose()
    End Sub

End Class
