''' <summary>
''' Project quote for the configuration SerialNum: the pro_master row of this unit, new or
''' already quoted. The caller reads price (each) and saved after the dialog closes, and on saved
''' marks the configuration quoted at that price.
''' </summary>
Public Class frmProjectDetail
    Public price As Single
    Public saved As Boolean = False

    ''' <summary>
    ''' Holds the loaded row. An empty array or an empty first field means the unit has no project
    ''' yet. On update its values seed the save array, so columns this form never shows are written
    ''' back unchanged.
    ''' </summary>
    Private proj() As String = {}
    Private isNew As Boolean = True
    Private cust As String = ""
    Private bomEach As Double = 0
    ''' <summary>
    ''' Runs parallel to cmbCopy.Items. The combo's SelectedIndex is used directly as the index into
    ''' this list to find the project ID.
    ''' </summary>
    Private copyIds As New List(Of String)

    ''' <summary>
    ''' Enter acts like Tab and moves focus to the next control. SuppressKeyPress keeps the key from
    ''' reaching the control that had focus.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The comment boxes keep Enter for new lines.
        If e.KeyCode = Keys.Enter Then
            Dim t As TextBox = TryCast(ActiveControl, TextBox)
            If t IsNot Nothing AndAlso t.Multiline Then Exit Sub
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmProjectDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        lblSerial.Text = $"Serial # {SerialNum}"
        ' The length check leaves cust empty when MyOrder is too short, so the name and copy lists
        ' are then loaded for an empty customer.
        If MyOrder.Length > ConfigData.Customer Then cust = MyOrder(ConfigData.Customer)

        Dim names As String(,) = dbSelectProjectNames(cust)
        For i = 0 To UBound(names)
            cmbProName.Items.Add(names(i, 0))
        Next
        Dim copies As String(,) = dbSelectCopyProjects(cust)
        For i = 0 To UBound(copies)
            copyIds.Add(copies(i, 0))
            ' The displayed text joins columns 0, 2 and 8 of each row. Items are added in the same
            ' order as copyIds, so the indices stay aligned.
            cmbCopy.Items.Add($"{copies(i, 0)} - {copies(i, 2)} - {copies(i, 8)}")
        Next
        btnCopy.Enabled = cmbCopy.Items.Count > 0

        ' The price of one unit as calculated.
        If unitBOM IsNot Nothing Then
            ' Spreads the net price over the unit quantity, with a quantity of zero or less
            ' treated as 1. For example, a net price of 1250 and Qty 4 gives 312.50. Without
            ' unitBOM, bomEach stays 0, and the default price of 0.00 then fails validation until
            ' a price is typed.
            bomEach = Math.Round(unitBOM.BomNetPrice / IIf(unitBOM.Qty > 0, unitBOM.Qty, 1), 2)
        End If
        lblBomPrice.Text = bomEach.ToString("#,##0.00")

        proj = dbProject(SerialNum)
        isNew = proj.Length = 0 OrElse proj(0) = ""
        If isNew Then
            If unitBOM IsNot Nothing Then txtDesc.Text = unitBOM.Desc
            If txtDesc.Text = "" AndAlso MyOrder.Length > ConfigData.Product Then txtDesc.Text = MyOrder(ConfigData.Product)
            If MyOrder.Length > ConfigData.glass Then txtColors.Text = $"{MyOrder(ConfigData.color)} / {MyOrder(ConfigData.glass)}"
            If MyOrder.Length > ConfigData.buildAt Then txtBuildAt.Text = MyOrder(ConfigData.buildAt)
            txtQty.Text = "1"
            txtDisc.Text = "0"
            txtPrice.Text = bomEach.ToString("0.00")
            cmbDeliverTo.Text = "Branch"
            txtDeliveries.Text = "1"
            txtDistance.Text = "0"
            txtDelCharge.Text = "0"
            txtMinOrder.Text = "0"
            dtAward.Checked = False
            cmbStatus.Text = "Bidding"
            cmbStatus2.Text = "Uncommitted"
        Else
            lblProID.Text = $"Project ID {proj(0)}"
            txtDesc.Text = proj(8)
            txtBuildAt.Text = proj(9)
            txtPrice.Text = proj(10)
            showProject(proj)
            ' Column 18 holds the status as a number and is shown as text. A value not in the list
            ' is added first, so it can still be displayed.
            Dim st As String = proStatus_toString(CInt(dbl(proj(18))))
            If Not cmbStatus.Items.Contains(st) Then cmbStatus.Items.Add(st)
            cmbStatus.Text = st
            If proj(36) <> "" AndAlso Not cmbStatus2.Items.Contains(proj(36)) Then cmbStatus2.Items.Add(proj(36))
            cmbStatus2.Text = proj(36)
        End If
    End Sub

    ''' <summary>
    ''' Fills the project details from a pro_master row; serial, unit, build location, price and
    ''' status stay.
    ''' </summary>
    Private Sub showProject(p() As String)
        cmbProName.Text = p(2)
        txtContact.Text = p(3)
        txtEmail.Text = p(4)
        txtQty.Text = p(6)
        ' Numeric columns pass through dbl and back to text before they are shown.
        txtDisc.Text = CStr(dbl(p(7)))
        cmbDeliverTo.Text = p(11)
        txtDeliveries.Text = p(12)
        ' Comment lines are kept apart by ";;", as the quote sheet prints them.
        txtComment.Text = Replace(p(13), ";;", vbCrLf)
        txtInternal.Text = p(27)
        txtColors.Text = p(28)
        txtAddress.Text = p(29)
        txtCity.Text = p(30)
        txtState.Text = p(31)
        txtZip.Text = p(32)
        txtDistance.Text = CStr(dbl(p(33)))
        txtDelCharge.Text = CStr(dbl(p(34)))
        txtMinOrder.Text = CStr(dbl(p(35)))
        ' The award box is checked only when column 20 parses as a date. When it is unchecked, a
        ' save writes an empty date.
        If IsDate(p(20)) Then
            dtAward.Value = CDate(p(20))
            dtAward.Checked = True
        Else
            dtAward.Checked = False
        End If
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        If cmbCopy.SelectedIndex < 0 Then Exit Sub
        Dim p() As String = dbProjectID(copyIds(cmbCopy.SelectedIndex))
        If p.Length = 0 OrElse p(0) = "" Then Exit Sub
        ' showProject leaves the price alone. applyDiscount then prices this unit with the copied
        ' discount: bomEach 312.50 with a 10 discount gives 281.25.
        showProject(p)
        applyDiscount()
    End Sub

    Private Sub txtDisc_Validated(sender As Object, e As EventArgs) Handles txtDisc.Validated
        applyDiscount()
    End Sub

    ''' <summary>
    ''' The price each is the calculated price less the quantity discount.
    ''' </summary>
    Private Sub applyDiscount()
        ' Overwrites the price box each time it runs, so a hand-typed price is lost whenever the
        ' discount is validated or a project is copied.
        txtPrice.Text = Math.Round(bomEach * (1 - dbl(txtDisc.Text) / 100), 2).ToString("0.00")
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, focusing the field at fault. A
    ''' discount of 100 is refused because it would make the price 0.
    ''' </summary>
    Private Function validEntries() As Boolean
        If cmbProName.Text.Trim = "" Then
            MsgBox("Enter the project name", MsgBoxStyle.Exclamation, "Project Quote")
            cmbProName.Focus()
            Return False
        End If
        If dbl(txtQty.Text) < 1 Then
            MsgBox("Enter the project quantity", MsgBoxStyle.Exclamation, "Project Quote")
            txtQty.Focus()
            Return False
        End If
        If dbl(txtDisc.Text) < 0 Or dbl(txtDisc.Text) >= 100 Then
            MsgBox("Enter a discount between 0 and 100", MsgBoxStyle.Exclamation, "Project Quote")
            txtDisc.Focus()
            Return False
        End If
        If dbl(txtPrice.Text) <= 0 Then
            MsgBox("Enter the price each", MsgBoxStyle.Exclamation, "Project Quote")
            txtPrice.Focus()
            Return False
        End If
        ' A blank status falls back to Bidding, so that proStatus has a value to convert at save.
        If cmbStatus.Text = "" Then cmbStatus.Text = "Bidding"
        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not validEntries() Then Exit Sub

        ' val follows the pro_master columns, as dbInsertProject and dbUpdateProject read it.
        Dim val(36) As String
        ' For a new row, all 37 entries start empty, including val(0). On update they start from
        ' the loaded row, including its project ID.
        For i = 0 To 36
            val(i) = ""
            If Not isNew AndAlso i < proj.Length Then val(i) = proj(i)
        Next
        val(1) = cust
        val(2) = cmbProName.Text.Trim
        val(3) = txtContact.Text.Trim
        val(4) = txtEmail.Text.Trim
        val(5) = CStr(SerialNum)
        ' CInt rounds the quantity rather than cutting it off, so "2.6" is saved as 3.
        val(6) = CStr(CInt(dbl(txtQty.Text)))
        val(7) = CStr(dbl(txtDisc.Text))
        val(8) = txtDesc.Text
        val(9) = txtBuildAt.Text.Trim
        val(10) = CStr(Math.Round(dbl(txtPrice.Text), 2))
        val(11) = cmbDeliverTo.Text.Trim
        val(12) = txtDeliveries.Text.Trim
        ' Turns line breaks into ";;", the reverse of the mapping in showProject.
        val(13) = Replace(txtComment.Text.Trim, vbCrLf, ";;")
        val(18) = CStr(proStatus(cmbStatus.Text))
        ' The date is written as MM/dd/yyyy when the box is checked, and as an empty string when
        ' it is not.
        val(20) = IIf(dtAward.Checked, dtAward.Value.ToString("MM/dd/yyyy"), "")
        val(27) = txtInternal.Text.Trim
        val(28) = txtColors.Text.Trim
        val(29) = txtAddress.Text.Trim
        val(30) = txtCity.Text.Trim
        val(31) = txtState.Text.Trim
        val(32) = txtZip.Text.Trim
        val(33) = CStr(dbl(txtDistance.Text))
        val(34) = CStr(dbl(txtDelCharge.Text))
        val(35) = CStr(dbl(txtMinOrder.Text))
        val(36) = cmbStatus2.Text

        ' On failure the message is shown and the form stays open with saved still False, so the
        ' user can correct the entries and save again.
        Try
            If isNew Then
                dbInsertProject(val)
            Else
                dbUpdateProject(val)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Project Quote")
            Exit Sub
        End Try

        ' price comes from the rounded text just stored, so the caller receives the same value
        ' that was written to the row.
        price = CSng(val(10))
        saved = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here leaves saved False, so the caller makes no change to the configuration.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
