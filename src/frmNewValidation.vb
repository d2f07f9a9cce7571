''' <summary>
''' Shows a form where the operator re-enters an order's details and checks them against the
''' expected values. Before the form is shown, the caller sets the public valid* fields and the
''' option collections. On Load, assignValidData copies those values into each input control's Tag
''' and fills the combo boxes. Load then opens the customer picker and starts a timer. Submit
''' compares every visible input's value with its Tag, logs a pass or one entry per wrong field, and
''' closes the form either way.
''' </summary>
Public Class frmNewValidation
    Public validProduct, validCustomerName, validCustomerNum As String
    Public ValidNORREVO As Boolean = False
    Public ValidHandleLeft As Boolean = False
    Public validDW, validOW, validUH, validDH As Single
    Public validHWColor, validGlassColor, validDoorType As String
    Public validExtraPnlW As Single
    Public validTopOpt, validPnlBtm, validPnlWall As String
    Public hardwareColors, glassColors, doorTypes, topOpts, wallOpts, btmOpts As ComboBox.ObjectCollection
    Public validPanelDefaultLoc As New Point(6, 253)
    Public validPanelNoOpts As New Point(6, 194)
    Public startSize As New Point(362, 454)
    Public noOptsSize As New Point(362, 401)
    Public pnlStart As New Point(6, 247)
    Public pnlNoOpts As New Point(6, 194)
    ''' <summary>
    ''' Measures the time from form load to Submit, which is recorded in the success log entry.
    ''' </summary>
    Dim sw As New Stopwatch

    Private Sub frmNewValidation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        assignValidData()
        lblSelectCust_Click(sender, e)
        sw.Start()
    End Sub

    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        sw.Stop()
        ' CInt uses banker's rounding on the seconds, so 2500 ms gives 2.5 and becomes 2, while
        ' 3500 ms gives 3.5 and becomes 4.
        Dim elap = CInt(sw.ElapsedMilliseconds / 1000)
        Dim failed As New List(Of String)
        If validateform(failed) Then
            mDataSQL.logScan(SerialNum, "Order Validation", $"Validation confirmed - {elap}s")
            mDataSQL.dbvalidateConfig(SerialNum)
            MsgBox("Validation successful!", MsgBoxStyle.OkOnly, "Validation Confirmed")
        Else
            For i = 0 To failed.Count - 1
                ' The option combo boxes hold different kinds of choices depending on which
                ' collections were loaded, so their failures are logged under the matching label's
                ' caption instead of the control name.
                If _Left(failed.Item(i), 6) <> "cmbOpt" Then
                    mDataSQL.logScan(310, "Order Validation Failed", $"{SerialNum} - {failed.Item(i)} incorrect")
                Else
                    Dim lastChar = failed.Item(i)
                    Dim c() = lastChar.ToCharArray
                    ' Index 6 is the seventh character of the control name, so "cmbOpt2" selects
                    ' lblopt2. Any other character logs nothing.
                    If c(6) = "1" Then
                        mDataSQL.logScan(310, "Order Validation Failed", $"{SerialNum} - {lblOpt1.Text} incorrect")
                    ElseIf c(6) = "2" Then
                        mDataSQL.logScan(310, "Order Validation Failed", $"{SerialNum} - {lblopt2.Text} incorrect")
                    ElseIf c(6) = "3" Then
                        mDataSQL.logScan(310, "Order Validation Failed", $"{SerialNum} - {lblOpt3.Text} incorrect")
                    End If
                End If
            Next
            MsgBox($"Validation does not match original order. {failed.Count} incorrect fields.{vbCrLf}{vbCrLf}Please review and re-enter validation.", MsgBoxStyle.Critical, "Validation failed")
        End If
        ' The form closes whether validation passed or failed, so a failed check must be
        ' re-entered from a fresh form.
        Me.Close()
    End Sub

    Private Function validateform(failed As List(Of String)) As Boolean ' returns true if all fields match valid / loaded values

        ' Only top-level controls and the direct children of visible panels are checked. Hidden
        ' controls are skipped, so unused options cannot fail.
        For Each _c As Control In Me.Controls 'iterate through form controls
            If TypeOf _c Is Label OrElse TypeOf _c Is Button Then 'skip label and button controls

            ElseIf (TypeOf _c Is CheckBox) And _c.Visible Then 'check all checkbox controls
                Dim _cc As CheckBox = _c
                ' The Tag holds the Boolean set in assignValidData, so this is a late-bound
                ' comparison against that object.
                If _cc.Checked <> _cc.Tag Then failed.Add(_c.Name)

            ElseIf (TypeOf _c Is TextBox OrElse TypeOf _c Is ComboBox) And _c.Visible Then ' non-numbox textboxes and comboboxes
                ' Text is compared late-bound with the Tag object, which for the dimension fields
                ' holds a Single rather than a string.
                If _c.Text <> _c.Tag Then failed.Add(_c.Name)

            ElseIf (TypeOf _c Is Panel) And _c.Visible Then
                For Each _cc As Control In _c.Controls 'iterate through panel controls
                    If _cc.Visible Then
                        If TypeOf _cc Is DimensionBox AndAlso _cc.Text <> _cc.Tag Then failed.Add(_cc.Name)
                        If TypeOf _cc Is CheckBox Then
                            Dim _c2 As CheckBox = _cc
                            If _c2.Checked <> _c2.Tag Then failed.Add(_cc.Name)
                        End If
                    End If

                Next

            End If

        Next

        ' Names were appended to the caller's list, which btnSubmit_Click then reads to log each
        ' failure.
        If failed.Count > 0 Then Return False Else Return True

    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If ValidationStatus() = False Then MsgBox("Configuration Not Validated.")
        Me.Close()

    End Sub

    ''' <summary>
    ''' Also runs from Load, so the picker opens straight away. The chosen customer comes back
    ''' through tempCustomer, with the number at index 0 and the name at index 1.
    ''' </summary>
    Private Sub lblSelectCust_Click(sender As Object, e As EventArgs) Handles lblSelectCust.Click
        frmCustomer.temp = True
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()

        If tempCustomer IsNot Nothing Then
            tCust2.Text = tempCustomer(1)
            tCust1.Text = tempCustomer(0)
            ' Resetting it keeps a later cancelled pick from reusing this customer.
            tempCustomer = Nothing
        End If
    End Sub

    Private Sub btnAttachments_Click(sender As Object, e As EventArgs) Handles btnAttachments.Click
        frmAttach.ShowDialog()
        frmAttach.Dispose()
    End Sub

    Private Sub assignValidData()
        ' clear item lists
        Me.cmbColor.Items.Clear()
        ' Clearing first keeps a second load from duplicating list items.
        Me.cmbGlass.Items.Clear()
        Me.cmbOpt1.Items.Clear()
        Me.cmbOpt2.Items.Clear()
        Me.cmbOpt3.Items.Clear()

        ' assign tags for each UI control
        tCust1.Tag = validCustomerNum
        tCust2.Tag = validCustomerName
        ckNORREVO.Tag = ValidNORREVO
        ckHandleLeft.Tag = ValidHandleLeft
        txtDW.Tag = validDW
        txtTotal.Tag = validOW
        txtUH.Tag = validUH
        txtDH.Tag = validDH
        cmbColor.Tag = validHWColor
        cmbGlass.Tag = validGlassColor
        cmbOpt1.Tag = validDoorType
        ' When a top option is set, it replaces the door type as cmbOpt1's expected value.
        If validTopOpt IsNot Nothing Then cmbOpt1.Tag = validTopOpt
        cmbOpt2.Tag = validPnlBtm
        cmbOpt3.Tag = validPnlWall

        ' A positive extra panel width replaces the expected UH value, and the label is renamed to
        ' match.
        If validExtraPnlW > 0 Then
            txtUH.Tag = validExtraPnlW
            lblUH.Text = "Handle Side Panel"
        End If

        ' load item lists into combo boxes

        For i = 0 To hardwareColors.Count - 1
            Me.cmbColor.Items.Add(hardwareColors.Item(i))
        Next

        ' hardwareColors and glassColors are read without a Nothing check, so the caller must set
        ' them. The option collections further down may be left as Nothing.
        For i = 0 To glassColors.Count - 1
            Me.cmbGlass.Items.Add(glassColors.Item(i))
        Next

        ' Door types fill cmbOpt1 when present. Only otherwise are the top options used.
        If doorTypes IsNot Nothing Then
            For i = 0 To doorTypes.Count - 1
                Me.cmbOpt1.Items.Add(doorTypes.Item(i))
            Next
        ElseIf topOpts IsNot Nothing Then
            For i = 0 To topOpts.Count - 1
                Me.cmbOpt1.Items.Add(topOpts.Item(i))
            Next
        End If

        If btmOpts IsNot Nothing Then
            For i = 0 To btmOpts.Count - 1
                Me.cmbOpt2.Items.Add(btmOpts.Item(i))
            Next
        End If

        If wallOpts IsNot Nothing Then
            For i = 0 To wallOpts.Count - 1
                Me.cmbOpt3.Items.Add(wallOpts.Item(i))
            Next
        End If

    End Sub

End Class
