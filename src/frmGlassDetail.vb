''' <summary>
''' Shows one glass order record for editing, validates it as the user types, and writes it back to
''' every record that shares its serial and item. loadGlass drives each display: reset_form clears
''' the controls under the loading flag, collectGlass gathers the IDs to edit, and the first ID's
''' field array, glassItem, fills the form. Most edits flow through input_Leave or ShapeProperties
''' into liveFeedback. liveFeedback lists errors, calls CalculateGlass for area, weight and block
''' size, and enables the save buttons only when no error is listed. Saving sends the Glass array to
''' each collected ID, and the Next and Back buttons walk reviewList for another entry still in
''' REVIEW, reloading the form or closing it.
''' </summary>
Public Class frmGlassDetail

    ''' <summary>
    ''' Position in reviewList of the entry being shown. collectGlass reads reviewList(ListIndex),
    ''' so it must be a valid index whenever reviewList is set. getNextIndex and getPrevIndex leave
    ''' it at -1 when they find no further entry.
    ''' </summary>
    Public ListIndex As Integer
    ''' <summary>
    ''' ID of a single record to open. When it is non-empty it becomes the first collected ID.
    ''' liveFeedback checks the order and due dates only when it is empty.
    ''' </summary>
    Public thisItem As String
    ''' <summary>
    ''' Optional list to step through. When it is Nothing, only thisItem is edited and the Next and
    ''' Back buttons simply close the form.
    ''' </summary>
    Public reviewList As List(Of reviewItems)
    ''' <summary>
    ''' When True, the order, glass and dimension panels and the save panel are disabled, and
    ''' liveFeedback shows no errors.
    ''' </summary>
    Public viewOnly As Boolean = False

    Dim GlassID As String = ""
    ''' <summary>
    ''' Field array of the first collected record, read by position in loadGlass. CalculateGlass
    ''' reads positions 28 and 29 from it, so a record must be loaded before any recalculation runs.
    ''' </summary>
    Dim glassItem() As String = {}
    ''' <summary>
    ''' Last shape code applied by ShapeProperties. ShowShapeSelect and input_Leave compare txtShape
    ''' with it so that an unchanged shape is not applied again, because applying a shape zeroes
    ''' every dimension.
    ''' </summary>
    Dim holdShape As String
    ''' <summary>
    ''' IDs that SaveThis updates together; the one at index 0 is the one displayed.
    ''' </summary>
    Dim GlassIDs As New List(Of String)
    ''' <summary>
    ''' While True, liveFeedback returns at once, so the events raised by reset_form's control
    ''' changes do no validation.
    ''' </summary>
    Dim loading As Boolean
    ''' <summary>
    ''' Status of the displayed record, read in loadGlass. Values above 3 lock the form, and the
    ''' Next and Back walks run only when it is 0.
    ''' </summary>
    Dim status As belratoStatus
    ''' <summary>
    ''' Makes Enter move focus to the next tab-stop control, wrapping at the end. SuppressKeyPress
    ''' keeps the key from also reaching the focused control.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Bound to Shown rather than Load, so the record is loaded once the form is on screen. If
    ''' collectGlass closes the form, loadGlass stops at its own empty-list check.
    ''' </summary>
    Private Sub frmGlassDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Dev Then Me.BackColor = DevColor
        loadGlass()
    End Sub

#Region "Form Control"
    ''' <summary>
    ''' Clears every input under the loading flag, so the change events this raises do not validate
    ''' a half-empty form. The notes are emptied before the NORREVO and Rush boxes are unticked, so
    ''' the tag-removing handler works on empty text.
    ''' </summary>
    Private Sub reset_form()
        loading = True
        dtOrdered.Value = Today
        ' -1 matches no status, so the status checks in this class treat the cleared form as
        ' unlocked until loadGlass reads the real value.
        status = -1
        cmbBranch.SelectedIndex = -1
        txtSerial.Text = ""
        txtItem.Text = ""
        txtNote1.Text = ""
        txtNote2.Text = ""
        dtDueDate.Text = ""
        txtQty.Text = ""
        cmbThick.SelectedIndex = -1
        cmbGlass.SelectedIndex = -1
        lblGlass.Text = ""
        txtShape.Text = ""
        pShape.Image = Nothing
        inputBase.Text = ""
        inputLeft.Text = ""
        inputRight.Text = ""
        inputTop.Text = ""
        inputS1.Text = ""
        inputS2.Text = ""
        txtEdge.Text = ""
        txtProcess.Text = ""
        ckNORREVO.Checked = False
        ckRush.Checked = False
        lblEnteredBy.Text = ""
        txtBlockW.Text = ""
        txtBlockH.Text = ""
        txtArea.Text = ""
        txtWeight.Text = ""
        txtPolish.Text = ""
        txtMiter.Text = ""
        pic.Image = Nothing
        loading = False
    End Sub

    ''' <summary>
    ''' Rebuilds GlassIDs from scratch. thisItem goes first when given, then every reviewList entry
    ''' with the same serial and Item as reviewList(ListIndex), that entry included. With no IDs at
    ''' all the form closes.
    ''' </summary>
    Private Sub collectGlass()
        GlassIDs.Clear()
        If thisItem <> "" Then
            GlassIDs.Add(thisItem)
        End If
        If status > 3 Or viewOnly Then
            loading = True
            ' Disabling the three input panels makes the record read-only. pnlSave is handled
            ' separately in loadGlass.
            pnlOrder.Enabled = False
            pnlGInfo.Enabled = False
            pnlDim.Enabled = False
            loading = False
        End If
        If reviewList IsNot Nothing Then
            For d As Integer = 0 To reviewList.Count - 1
                ' Both serial and Item must match, so a serial with several items contributes only
                ' the entries for the item being shown.
                If reviewList(d).serial = reviewList(ListIndex).serial And reviewList(d).Item = reviewList(ListIndex).Item Then
                    GlassIDs.Add(reviewList(d).itemID)
                End If
            Next
        End If
        If GlassIDs.Count = 0 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the first collected ID; the other IDs are not displayed but receive the
    ''' same values on save. Order matters here: the thickness goes before the glass type so the
    ''' type list exists, and ShapeProperties runs before the dimensions are set because it sets all
    ''' six inputs to 0.
    ''' </summary>
    Private Sub loadGlass()
        reset_form()
        collectGlass()
        If GlassIDs.Count = 0 Then Exit Sub
        ' Only the first ID is read for display.
        GlassID = GlassIDs(0)
        glassItem = belratoGetGlassItem(GlassID)
        ' The record's status becomes the form's lock state. Above 3, or with viewOnly, the save
        ' panel is disabled.
        status = glassItem(4)
        If (status > 3) Or viewOnly Then
            pnlSave.Enabled = False
        Else
            pnlSave.Enabled = True
        End If
        'GlassID is held for Detail 'glassItem(5)
        lblGlassID.Text = glassItem(5)
        'Branch is held for Detail 'glassItem(2)
        cmbBranch.Text = branch_toString(glassItem(2))
        'Serial is held for Detail 'glassItem(6)
        txtSerial.Text = glassItem(6)
        'Item is held for Detail 'glassItem(8)
        txtItem.Text = glassItem(8)
        ' Notes are loaded before the NORREVO and Rush boxes are ticked below. Their CheckedChanged
        ' handler appends a tag only when the note does not already hold it, so this order keeps
        ' the tags from being added twice.
        txtNote1.Text = glassItem(12)
        txtNote2.Text = glassItem(13)
        'Due Date is held for Detail 'glassItem(15)
        ' Through Value: Mono's DateTimePicker.Text only takes text in its own custom format.
        If glassItem(15) <> "" Then dtDueDate.Value = CDate(glassItem(15))
        'Order Date is held for Detail 'glassItem(14); a piece not yet entered keeps today
        If glassItem(14) <> "" Then dtOrdered.Value = CDate(glassItem(14))
        ' Quantity is shown only. Glass does not write this position back, though SaveThis quotes
        ' it in the log.
        txtQty.Text = glassItem(9)
        'Glass is held for Detail 'glassItem(16)
        cmbThick.Text = _Left(glassItem(16), 2)
        cmbGlass.Text = glassItem(31)
        cmbThick.Text = _Left(glassItem(16), 2)
        ' The stored type code is shown here, but CalculateGlass replaces it with GTColorCode of
        ' the thickness and type when liveFeedback runs at the end of this method.
        lblGlass.Text = glassItem(16)
        txtShape.Text = glassItem(23)
        ' The picture is the resource named by "_" plus the shape code. ResourceManager.GetObject
        ' returns Nothing for a code with no resource, which leaves the box empty.
        pShape.Image = My.Resources.ResourceManager.GetObject("_" & txtShape.Text)
        ' ShapeProperties sets all six inputs to 0 and updates holdShape, so the stored dimensions
        ' must be written after it, as they are below.
        ShapeProperties()
        inputBase.Text = glassItem(17)
        inputLeft.Text = glassItem(18)
        inputRight.Text = glassItem(19)
        inputTop.Text = glassItem(20)
        inputS1.Text = glassItem(21)
        inputS2.Text = glassItem(22)
        txtEdge.Text = glassItem(25)
        txtProcess.Text = glassItem(24)
        ' A stored flag counts as ticked when dbl gives anything but 0. Ticking raises
        ' CheckedChanged, and that handler appends the tag to the note only if it is missing.
        ckNORREVO.Checked = Not dbl(glassItem(30)) = 0
        ckRush.Checked = Not dbl(glassItem(11)) = 0
        lblEnteredBy.Text = glassItem(32)
        'Polish Length is held for Detail 'glassItem(28)
        'Miter Length is held for Detail 'glassItem(29)
        Dim newBmp As Image = dbGlsRead(glassItem(6), glassItem(8))
        pic.Image = newBmp
        ' When the image is wider than the box, Left moves by the excess so the right edge stays
        ' put. For example, a 200-wide box with a 260-wide image moves 60 to the left and then
        ' takes the 260 width.
        If pic.Size.Width < pic.Image.Size.Width Then
            Dim newleft As Integer
            newleft = pic.Image.Size.Width - pic.Size.Width
            pic.Left -= newleft
        End If
        pic.Size = pic.Image.Size
        txtNote1.Focus()
        ' Both save buttons are enabled here, and liveFeedback then disables them again if it
        ' lists any error.
        btnNextSave.Enabled = True
        btnSave.Enabled = True
        liveFeedback()
    End Sub

    Private Sub bM_Click(sender As Object, e As EventArgs) Handles bM.Click
        ' Moves the due date back one day through calculateDaysBefore. Changing Value does not
        ' reach input_Leave, which listens only to CloseUp and LostFocus, so validation is called
        ' directly.
        dtDueDate.Value = calculateDaysBefore(1, dtDueDate.Value, "")
        liveFeedback()
    End Sub
    Private Sub bP_Click(sender As Object, e As EventArgs) Handles bP.Click
        ' Moves the due date forward one day through calculateDaysAfter, then validates directly
        ' for the same reason as the minus button.
        dtDueDate.Value = calculateDaysAfter(1, dtDueDate.Value, "")
        liveFeedback()
    End Sub
    ''' <summary>
    ''' Rebuilds the glass-type list for the chosen thickness while keeping the current type text.
    ''' The codes are the ones weightAlgorithm maps to thicknesses: 36 to 3/16, 14 to 1/4, 38 to 3/8
    ''' and 12 to 1/2. Any other code, 34 included, leaves the list empty.
    ''' </summary>
    Private Sub cmbThick_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbThick.SelectedIndexChanged

        Dim glassholder As String = cmbGlass.Text

        cmbGlass.Items.Clear() 'Dropdown is cleared of previously selected options.

        Select Case cmbThick.Text ' Dropdown is populated with Glass Types based on the Selected Glass Thickness
            Case "36"
                cmbGlass.Items.Add("Clear")
                cmbGlass.Items.Add("Rain")
                cmbGlass.Items.Add("Pattern 62")
                cmbGlass.Items.Add("Aquatex")
            Case "14"
                cmbGlass.Items.Add("Clear")
                cmbGlass.Items.Add("Satin Etched")
                cmbGlass.Items.Add("Rain")
                cmbGlass.Items.Add("Low Iron")
            Case "38"
                cmbGlass.Items.Add("Clear")
                cmbGlass.Items.Add("Clear Shower Guard")
                cmbGlass.Items.Add("Satin Etched")
                cmbGlass.Items.Add("Satin Etched Low Iron")
                cmbGlass.Items.Add("Rain")
                cmbGlass.Items.Add("Grey")
                cmbGlass.Items.Add("Droplets")
                cmbGlass.Items.Add("Low Iron")
                cmbGlass.Items.Add("Low Iron Shower Guard")
                cmbGlass.Items.Add("Glue Chip")
            Case "12"
                cmbGlass.Items.Add("Clear")
                cmbGlass.Items.Add("Satin Etched")
                cmbGlass.Items.Add("Low Iron")
                cmbGlass.Items.Add("Clear Shower Guard")
                cmbGlass.Items.Add("Low Iron Shower Guard")
        End Select

        ' Puts back the type captured before the list was cleared, so a rebuild does not lose the
        ' loaded or typed type.
        cmbGlass.Text = glassholder

    End Sub

    Private Sub txtShape_DoubleClick(sender As Object, e As EventArgs) Handles txtShape.DoubleClick
        ' A double-click clears holdShape, so the picker opens even when the shape is unchanged.
        ' Picking again re-runs ShapeProperties, which resets every dimension to 0.
        holdShape = ""
        ShowShapeSelect()
    End Sub

    Private Sub txtShape_MouseDown(sender As Object, e As MouseEventArgs) Handles txtShape.MouseDown
        ' A press opens the picker only if the shape text differs from holdShape or holdShape is
        ' empty. A plain click on a shape already applied therefore does nothing.
        ShowShapeSelect()
    End Sub

    ''' <summary>
    ''' Shows frmShapeSelect modally through its default instance. The current code goes in through
    ''' myShape and the choice is read back from it after the dialog closes. Disposing it makes the
    ''' next access create a fresh default instance. The result is applied at once, even when the
    ''' same code comes back.
    ''' </summary>
    Private Sub ShowShapeSelect()
        If txtShape.Text <> holdShape OrElse holdShape = "" Then
            frmShapeSelect.myShape = txtShape.Text
            frmShapeSelect.ShowDialog()
            txtShape.Text = frmShapeSelect.myShape
            frmShapeSelect.Dispose()
            pShape.Image = My.Resources.ResourceManager.GetObject("_" & txtShape.Text)
            ShapeProperties()
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the inputs' change and leave events. sender.name is read late-bound to
    ''' tell the sources apart, and every call ends in liveFeedback.
    ''' </summary>
    Private Sub input_Leave(sender As Object, e As EventArgs) Handles dtDueDate.CloseUp, dtDueDate.LostFocus, cmbBranch.SelectedIndexChanged, cmbGlass.SelectedIndexChanged, cmbThick.SelectedIndexChanged, ckNORREVO.CheckedChanged, txtProcess.LostFocus, txtEdge.LostFocus, inputS2.LostFocus, inputS1.LostFocus, inputTop.LostFocus, inputRight.LostFocus, inputLeft.LostFocus, inputBase.LostFocus, txtShape.LostFocus, ckRush.CheckedChanged
        ' A shape typed by hand is applied only when it differs from holdShape, so leaving the box
        ' unchanged keeps the entered dimensions.
        If sender.name = "txtShape" And txtShape.Text <> holdShape Then
            pShape.Image = My.Resources.ResourceManager.GetObject("_" & txtShape.Text)
            ShapeProperties()
        End If
        If sender.name = "ckNORREVO" Then
            ' The tag is appended with no separator; for example, the note CALL FIRST becomes CALL
            ' FIRSTATTN NORREVO. InStr returns 0 when the tag is absent, so the tag is added only
            ' once.
            If ckNORREVO.Checked And InStr(txtNote2.Text, "ATTN NORREVO") = 0 Then
                txtNote2.Text += "ATTN NORREVO"
            End If
            If ckNORREVO.Checked = False Then
                ' Unticking removes every occurrence of the tag and leaves the rest of the note as
                ' it is.
                txtNote2.Text = txtNote2.Text.Replace("ATTN NORREVO", "")
            End If
        End If
        If sender.name = "ckRush" Then
            ' Same rule as NORREVO, applied to txtNote1 with the HOT RUSH tag.
            If ckRush.Checked And InStr(txtNote1.Text, "HOT RUSH") = 0 Then
                txtNote1.Text += "HOT RUSH"
            End If
            If ckRush.Checked = False Then
                txtNote1.Text = txtNote1.Text.Replace("HOT RUSH", "")
            End If
        End If
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Maps the shape code to which of the six inputs are shown and how each is labelled. The
    ''' labels matter beyond display: liveFeedback names them in its messages, and displayWidth and
    ''' displayHeight locate values by them. Defaults are set and all inputs hidden first, so an
    ''' unlisted or empty code leaves every input and label hidden.
    ''' </summary>
    Private Sub ShapeProperties() 'Modifies Labels for Shape-specific dimensions, and activates active inputs
        labelBase.Text = "W"
        labelLeft.Text = "H"
        labelRight.Text = "H1"
        labelTop.Text = "W1"
        labelS1.Text = "S1"
        labelS2.Text = "S2"

        inputBase.Visible = False
        inputLeft.Visible = False
        inputRight.Visible = False
        inputTop.Visible = False
        inputS1.Visible = False
        inputS2.Visible = False


        Select Case txtShape.Text ' Recognizes the selected shape from Shape Form
            Case "0"
                inputBase.Visible = True
                inputLeft.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
            Case "060"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
            Case "061"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
            Case "062"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "W2"
            Case "063"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
            Case "064"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
            Case "065"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "W2"
            ' For this group the left input is a width and the right one is H, so CalculateGlass
            ' takes the height from the right input.
            Case "069"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "H"
                labelTop.Text = "H1"
            Case "070"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "H"
                labelTop.Text = "H1"
            Case "071"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "H"
                labelTop.Text = "H1"
            Case "073"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
            Case "075"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
                labelTop.Text = "W1"
                labelS1.Text = "W2"
            Case "076"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "W2"
            Case "078"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "W2"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
            Case "079"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "W2"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
            Case "080"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "W2"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
            Case "081"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "W2"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
            Case "084"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
                labelS1.Text = "W2"
            Case "085"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
                labelS1.Text = "W2"
            Case "086"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
                labelTop.Text = "W1"
                labelS1.Text = "W2"
            Case "087"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "W2"
                labelTop.Text = "H"
                labelS1.Text = "H1"
            Case "287"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
                labelTop.Text = "W1"
                labelS1.Text = "W2"
            Case "288"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
            Case "049"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "R1"
                labelTop.Text = "R2"
                labelS1.Text = "R3"
            Case "096"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "R"
            Case "099"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "R1"
                labelTop.Text = "R2"
            Case "101"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                inputS2.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "R1"
                labelTop.Text = "R2"
                labelS1.Text = "R3"
                labelS2.Text = "R4"
            Case "102"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
                labelTop.Text = "R"
            Case "106"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "H"
                labelTop.Text = "H1"
                labelS1.Text = "R"
            Case "108"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "H"
                labelTop.Text = "H1"
                labelS1.Text = "R"
            Case "117"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "W1"
                labelRight.Text = "H"
                labelTop.Text = "H1"
                labelS1.Text = "R"
            Case "126"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
                labelS2.Text = ""
            Case "128"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "A1"
                labelTop.Text = "A2"
            Case "130"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
            ' Shape 131 has no W or W1 label, so displayWidth falls back to inputBase, which is
            ' labelled G here.
            Case "131"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "G"
                labelLeft.Text = "G1"
                labelRight.Text = "H"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
            Case "132"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
                labelS1.Text = "H2"
            Case "134"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
                labelTop.Text = "W1"
                labelS1.Text = "W2"
            Case "136"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                inputS2.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "W2"
                labelS1.Text = "W3"
                labelS2.Text = "H1"
            Case "137"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "W1"
                labelTop.Text = "H1"
                labelS1.Text = "W2"
            Case "153"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
                labelTop.Text = "W1"
                labelS1.Text = "A1"
            Case "154"
                inputBase.Visible = True
                inputLeft.Visible = True
                inputRight.Visible = True
                inputTop.Visible = True
                inputS1.Visible = True
                inputS2.Visible = True
                labelBase.Text = "W"
                labelLeft.Text = "H"
                labelRight.Text = "H1"
                labelTop.Text = "H2"
                labelS1.Text = "W1"
                labelS2.Text = "W2"
        End Select

        ' Each label follows its input's visibility, so a hidden input shows no stale label.
        labelBase.Visible = inputBase.Visible
        labelLeft.Visible = inputLeft.Visible
        labelRight.Visible = inputRight.Visible
        labelTop.Visible = inputTop.Visible
        labelS1.Visible = inputS1.Visible
        labelS2.Visible = inputS2.Visible


        ' All six inputs go to 0 on every call, hidden ones too. A shape change therefore clears
        ' earlier dimensions, and Glass saves 0 for the unused slots.
        inputBase.Text = "0"
        inputLeft.Text = "0"
        inputRight.Text = "0"
        inputTop.Text = "0"
        inputS1.Text = "0"
        inputS2.Text = "0"
        ' Recording the applied shape here is what stops ShowShapeSelect and input_Leave from
        ' applying it again.
        holdShape = txtShape.Text
        inputBase.Focus()
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Builds a list of error lines, shows it in red in txtHelp, and recomputes the derived sizes.
    ''' It then enables the save buttons only when txtHelp carries no ERROR text, and it returns at
    ''' once while loading is set.
    ''' </summary>
    Private Sub liveFeedback()
        Dim err As String = ""

        If loading Then Exit Sub

        If cmbBranch.Text = "" Then err += "! Branch Location Required" & vbNewLine

        'New items: the due date must not come before the order date
        If thisItem = "" Then
            ' A rush order may fall due on its order date, while other orders must fall due later.
            ' With both dates set to today, the rush check passes and the plain one fails.
            If ckRush.Checked Then
                If dtOrdered.Value > dtDueDate.Value Then
                    err += "! Due date cannot be before Order date" & vbNewLine
                End If
            Else
                If dtOrdered.Value >= dtDueDate.Value Then
                    err += "! Due date must be after Order date" & vbNewLine
                End If
            End If
        End If
        'Verify User Selected Thickness,Type of Glass, and selected Shape
        If cmbThick.Text = "" Then err += "! Glass Thickness Required" & vbNewLine
        If cmbGlass.Text = "" Then err += "! Glass Type Required" & vbNewLine
        If txtShape.Text = "" Then err += "! Glass Shape Required" & vbNewLine

        'Verify all required dimension inputs have value
        Dim w As Double = dbl(inputBase.Text)
        Dim l As Double = dbl(inputLeft.Text)
        Dim lh As Double = dbl(inputRight.Text)
        Dim w1 As Double = dbl(inputTop.Text)
        Dim w2 As Double = dbl(inputS1.Text)
        Dim w3 As Double = dbl(inputS2.Text)

        Dim labw As String = labelBase.Text
        Dim labl As String = labelLeft.Text
        Dim lablh As String = labelRight.Text
        Dim labw1 As String = labelTop.Text
        Dim labw2 As String = labelS1.Text
        Dim labw3 As String = labelS2.Text

        If inputBase.Visible = True AndAlso w = 0 Then err += String.Format("! Input {0} Required", labw) & vbNewLine
        If inputLeft.Visible = True AndAlso l = 0 Then err += String.Format("! Input {0} Required", labl) & vbNewLine
        If inputRight.Visible = True AndAlso lh = 0 Then err += String.Format("! Input {0} Required", lablh) & vbNewLine
        If inputTop.Visible = True AndAlso w1 = 0 Then err += String.Format("! Input {0} Required", labw1) & vbNewLine
        If inputS1.Visible = True AndAlso w2 = 0 Then err += String.Format("! Input {0} Required", labw2) & vbNewLine
        If inputS2.Visible = True AndAlso w3 = 0 Then err += String.Format("! Input {0} Required", labw3) & vbNewLine

        ' Shape-specific limits compare the values by input position. Shape 096 needs R to be at
        ' least 3 below both W and H: with W 30, H 20 and R 18 the check fails, because 18 is not
        ' below 17.
        If txtShape.Text = "096" Then
            If lh >= (l - 3) Or lh >= (w - 3) Then
                err += String.Format("! Input {0} Must be less than {1}-3 And {2}-3", lablh, labl, labw) & vbNewLine
            End If
        ElseIf txtShape.Text = "099" Then
            ' For 099, 101 and 102, each radius checked must be under half of both H and W. With W
            ' 40 and H 24, a radius must stay below 12.
            If lh >= (l / 2) Or lh >= (w / 2) Then
                err += String.Format("! Input {0} Must be less than {1}/2 And {2}/2", lablh, labl, labw) & vbNewLine
            End If
            If w1 >= (l / 2) Or w1 >= (w / 2) Then
                err += String.Format("! Input {0} Must be less than {1}/2 And {2}/2", labw1, labl, labw) & vbNewLine
            End If
        ElseIf txtShape.Text = "101" Then
            If lh >= (l / 2) Or lh >= (w / 2) Then
                err += String.Format("! Input {0} Must be less than {1}/2 And {2}/2", lablh, labl, labw) & vbNewLine
            End If
            If w1 >= (l / 2) Or w1 >= (w / 2) Then
                err += String.Format("! Input {0} Must be less than {1}/2 And {2}/2", labw1, labl, labw) & vbNewLine
            End If
            If w2 >= (l / 2) Or w2 >= (w / 2) Then
                err += String.Format("! Input {0} Must be less than {1}/2 And {2}/2", labw2, labl, labw) & vbNewLine
            End If
            If w3 >= (l / 2) Or w3 >= (w / 2) Then
                err += String.Format("! Input {0} Must be less than {1}/2 And {2}/2", labw3, labl, labw) & vbNewLine
            End If
        ElseIf txtShape.Text = "102" Then
            If lh >= l Then
                err += String.Format("! Input {0} Must be less than {1}", lablh, labl) & vbNewLine
            End If
            If w1 >= (l / 2) Or w1 >= (w / 2) Then
                err += String.Format("! Input {0} Must be less than {1}/2 And {2}/2", labw1, labl, labw) & vbNewLine
            End If
        ElseIf txtShape.Text = "131" Then
            ' For 131, G1 must be under G, and H1 and H2 must each be under H, following the
            ' labels ShapeProperties set.
            If l >= w Then
                err += String.Format("! Input {0} Must be less than {1}", labl, labw) & vbNewLine
            End If
            If w1 >= lh Then
                err += String.Format("! Input {0} Must be less than {1}", labw1, lablh) & vbNewLine
            End If
            If w2 >= lh Then
                err += String.Format("! Input {0} Must be less than {1}", labw2, lablh) & vbNewLine
            End If
        ElseIf txtShape.Text = "134" Then
            ' For 134, W1 plus W2 must stay under W, and the two checks that follow test each of
            ' them alone.
            If (w1 + w2) >= w Then
                err += String.Format("! Input {0}+{1} Must be less than {2}", labw1, labw2, labw) & vbNewLine
            End If
            If w1 >= w Then
                err += String.Format("! Input {0} Must be less than {1}", labw1, labw) & vbNewLine
            End If
            If w2 >= w Then
                err += String.Format("! Input {0} Must be less than {1}", labw2, labw) & vbNewLine
            End If
        ElseIf txtShape.Text = "136" Then
            ' For 136, the last input, labelled H1, must be under H.
            If w3 >= l Then
                err += String.Format("! Input {0} Must be less than {1}", labw3, labl) & vbNewLine
            End If
        ElseIf txtShape.Text = "137" Then
            ' For 137, W2 must be under W, H1 under H, and W1 under W2.
            If w2 >= w Then
                err += String.Format("! Input {0} Must be less than {1}", labw2, labw) & vbNewLine
            End If
            If w1 >= l Then
                err += String.Format("! Input {0} Must be less than {1}", labw1, labl) & vbNewLine
            End If
            If lh >= w2 Then
                err += String.Format("! Input {0} Must be less than {1}", lablh, labw2) & vbNewLine
            End If
        ElseIf txtShape.Text = "153" Then
            ' For 153, H must be under H1, and W1 plus A1 must be under W.
            If l >= lh Then
                err += String.Format("! Input {0} Must be less than {1}", labl, lablh) & vbNewLine
            End If
            If (w1 + w2) >= w Then
                err += String.Format("! Input {0}+{1} Must be less than {2}", labw1, labw2, labw) & vbNewLine
            End If
        ElseIf txtShape.Text = "154" Then
            ' For 154, W1 plus W2 must be under W, and both H1 and H2 must be under H.
            If (w2 + w3) >= w Then
                err += String.Format("! Input {0}+{1} Must be less than {2}", labw2, labw3, labw) & vbNewLine
            End If
            If lh >= l Or w1 >= l Then
                err += String.Format("! Input {0} And {1} Must be less than {2}", lablh, labw1, labl) & vbNewLine
            End If
        End If

        'Build error message
        txtHelp.Text = ""
        If Len(err) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & err
        End If

        ' Errors are hidden for a locked or view-only record. Since the button step below reads
        ' txtHelp, it then enables both save buttons.
        If status > 3 Or viewOnly Then
            txtHelp.Text = ""
        End If

        ' The derived size boxes are blanked first, so a calculation that is not numeric leaves
        ' them empty rather than stale.
        txtBlockW.Text = ""
        txtBlockH.Text = ""
        txtArea.Text = ""
        txtWeight.Text = ""

        CalculateGlass()
        ' InStr returns the match position, which counts as True when non-zero, so any listed
        ' error disables both buttons.
        If InStr(txtHelp.Text, "ERROR") Then
            btnSave.Enabled = False
            btnNextSave.Enabled = False
        Else
            btnSave.Enabled = True
            btnNextSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the glass code label and reduces the shown dimensions to an outer width and height for
    ''' the shape. Area, weight and block size are filled from those two values. Polish and miter
    ''' lengths come from the loaded record, not from the inputs.
    ''' </summary>
    Public Sub CalculateGlass()
        lblGlass.Text = GTColorCode(cmbThick.Text, cmbGlass.Text)
        Dim w As Double = dbl(inputBase.Text)
        Dim l As Double = dbl(inputLeft.Text)
        Dim lh As Double = dbl(inputRight.Text)
        Dim w1 As Double = dbl(inputTop.Text)
        Dim w2 As Double = dbl(inputS1.Text)
        Dim w3 As Double = dbl(inputS2.Text)

        'sqft
        Dim width As Double
        Dim height As Double

        ' Each case picks the extents that bound the piece: shapes with two heights take the
        ' larger one, and some add two widths, so 076 uses W1 plus W2 as its width. A shape not
        ' listed here leaves both at 0, which gives an area of 0.
        Select Case txtShape.Text
            Case "0"
                width = w
                height = l
            Case "060"
                width = w
                height = Math.Max(l, lh)
            Case "061"
                width = w
                height = l
            Case "062"
                width = w
                height = l
            Case "063"
                width = w
                height = l
            Case "064"
                width = w
                height = l
            Case "065"
                width = w
                height = l
            Case "069"
                width = w
                height = lh
            Case "070"
                width = w
                height = lh
            Case "071"
                width = w
                height = lh
            Case "073"
                width = w
                height = l
            Case "075"
                width = w
                height = l
            Case "076"
                width = lh + w1
                height = l
            Case "078"
                ' For 078 and 081 the width is W plus W1, and the height comes from H1 in the top
                ' input.
                width = w + l
                height = w1
            Case "079"
                width = w
                height = w1
            Case "080"
                width = w
                height = w1
            Case "081"
                width = w + l
                height = w1
            Case "084"
                width = w
                height = l
            Case "085"
                width = w
                height = l
            Case "086"
                width = w + w2
                height = lh
            Case "087"
                width = w
                height = w1
            Case "287"
                width = w
                height = Math.Max(l, lh)
            Case "288"
                width = w + lh
                height = w1
            Case "049"
                width = w
                height = l
            Case "096"
                width = w
                height = l
            Case "099"
                width = w
                height = l
            Case "101"
                width = w
                height = l
            Case "102"
                width = w
                height = Math.Max(l, lh)
            Case "106"
                width = Math.Max(w, l)
                height = Math.Max(lh, w1) 'Max of top and bottom height, max of top and bottom width
            Case "108"
                width = Math.Max(w, l)
                height = Math.Max(lh, w1)
            Case "117"
                width = Math.Max(w, l)
                height = Math.Max(lh, w1)
            Case "126"
                width = w
                height = l
            Case "128"
                width = w
                height = l
            Case "130"
                width = w
                height = l
            Case "131"
                width = w
                height = Math.Max(lh, w1)
            Case "132"
                width = w
                height = l
            Case "134"
                width = w
                height = Math.Max(l, lh)
            Case "136"
                width = Math.Max(w, w1)
                height = l
            Case "137"
                width = w
                height = l
            Case "153"
                width = w
                height = lh
            Case "154"
                width = w
                height = l
        End Select

        ' BlocksizeAlgorithm returns the square feet of the even-rounded block. IsNumeric guards
        ' the weight and block steps, which read that text back.
        txtArea.Text = BlocksizeAlgorithm(width, height)

        If IsNumeric(txtArea.Text) Then
            txtWeight.Text = weightAlgorithm(txtArea.Text)

            'Glass Block Size Algorithm
            txtBlockW.Text = RoundUpEven(width)
            txtBlockH.Text = RoundUpEven(height)
        End If

        ' Positions 28 and 29 of the loaded record are reread on every call, so these values do
        ' not follow the dimension inputs. The two fields are disabled for shape 0.
        txtPolish.Text = dbl(glassItem(28))
        txtMiter.Text = dbl(glassItem(29))

        txtPolish.Enabled = Not txtShape.Text = "0"
        txtMiter.Enabled = Not txtShape.Text = "0"
    End Sub

    ''' <summary>
    ''' Rounds each side up to a whole number and then up to an even one before multiplying. For
    ''' example, 23.5 by 35.25 becomes 24 by 36, which is 864 square inches or 6.00; 17 by 30
    ''' becomes 18 by 30, or 3.75. A zero side returns 0.
    ''' </summary>
    Public Function BlocksizeAlgorithm(width As Double, length As Double) As Double
        'Round both dimensions up to the next whole number, then up to even
        'Area in square feet = (lrgDim * smlDim) / 144
        If width = 0 Or length = 0 Then Return 0
        Dim bcdBlockSize As Double
        Dim lrgDim As Double = Math.Max(width, length) 'lrgDim is the larger value of Width and Length
        Dim smlDim As Double = Math.Min(width, length) 'smlDim is the smaller value of Width and Length
        lrgDim = Math.Ceiling(lrgDim)
        If lrgDim Mod 2 = 0 Then
        Else
            lrgDim += 1
        End If
        smlDim = Math.Ceiling(smlDim)

        If smlDim Mod 2 = 0 Then
        Else
            smlDim += 1
        End If 'This code checks if the Smaller Dimension is even, if not, it rounds up to even.

        bcdBlockSize = ((lrgDim * smlDim) / 144)
        ' Formatting to two decimals and converting the text back to the Double return type is
        ' what rounds the result.
        Return String.Format("{0:n2}", bcdBlockSize)
    End Function

    ''' <summary>
    ''' Multiplies the area by the per-square-foot weight that SqFtWeight gives for the thickness
    ''' code. A code outside the five leaves weight at 0, giving 0.00. On any exception a message
    ''' box is shown and the function returns its default of 0.
    ''' </summary>
    Private Function weightAlgorithm(area As Double) As Double 'Weight Calculation
        'Assigns Weight for specific glass thickness (The conversion for Area to Weight)
        Dim weight As Double
        Dim w34 As Double
        Dim w14 As Double
        Dim w38 As Double
        Dim w12 As Double
        Dim w34Tempered As Double
        w34 = SqFtWeight("3/16")
        w14 = SqFtWeight("1/4")
        w38 = SqFtWeight("3/8")
        w12 = SqFtWeight("1/2")
        w34Tempered = SqFtWeight("3/4")


        Try
            'Calculates Weight relative to Area given the associated constants
            If cmbThick.Text = "36" Then
                weight = area * w34
            ElseIf cmbThick.Text = "14" Then
                weight = area * w14
            ElseIf cmbThick.Text = "38" Then
                weight = area * w38
            ElseIf cmbThick.Text = "12" Then
                weight = area * w12
            ElseIf cmbThick.Text = "34" Then
                weight = area * w34Tempered
            End If

            ' Assigning the two-decimal text to the Double result rounds it; a product of 19.6218
            ' becomes 19.62.
            weightAlgorithm = String.Format("{0:n2}", weight) 'Shortens weight to two decimals points

        Catch ex As Exception
            MsgBox("There is an error in calculating the weight. " & _
                   "Please check if the thickness is in correct syntax.", _
                   vbCritical, "Error Thickness")
        End Try

        Return weightAlgorithm
    End Function

#End Region

#Region "Glass Input"
    ''' <summary>
    ''' Looks for the input labelled W, then W1, checking the six in a fixed order, and falls back
    ''' to inputBase. With the labels ShapeProperties sets, labelBase reads W for every code except
    ''' 131, which has neither label, so the search ends at inputBase.
    ''' </summary>
    Private Function displayWidth() As String
        If labelBase.Text = "W" Then
            Return inputBase.Text
        ElseIf labelLeft.Text = "W" Then
            Return inputLeft.Text
        ElseIf labelRight.Text = "W" Then
            Return inputRight.Text
        ElseIf labelTop.Text = "W" Then
            Return inputTop.Text
        ElseIf labelS1.Text = "W" Then
            Return inputS1.Text
        ElseIf labelS2.Text = "W" Then
            Return inputS2.Text
        ElseIf labelBase.Text = "W1" Then
            Return inputBase.Text
        ElseIf labelLeft.Text = "W1" Then
            Return inputLeft.Text
        ElseIf labelRight.Text = "W1" Then
            Return inputRight.Text
        ElseIf labelTop.Text = "W1" Then
            Return inputTop.Text
        ElseIf labelS1.Text = "W1" Then
            Return inputS1.Text
        ElseIf labelS2.Text = "W1" Then
            Return inputS2.Text
        End If
        Return inputBase.Text
    End Function

    ''' <summary>
    ''' Looks for H, then H1, in the same order, and falls back to inputLeft. Shape 069 labels
    ''' inputRight as H, so its height is taken from there, while shape 0 uses inputLeft.
    ''' </summary>
    Private Function displayHeight() As String
        If labelBase.Text = "H" Then
            Return inputBase.Text
        ElseIf labelLeft.Text = "H" Then
            Return inputLeft.Text
        ElseIf labelRight.Text = "H" Then
            Return inputRight.Text
        ElseIf labelTop.Text = "H" Then
            Return inputTop.Text
        ElseIf labelS1.Text = "H" Then
            Return inputS1.Text
        ElseIf labelS2.Text = "H" Then
            Return inputS2.Text
        ElseIf labelBase.Text = "H1" Then
            Return inputBase.Text
        ElseIf labelLeft.Text = "H1" Then
            Return inputLeft.Text
        ElseIf labelRight.Text = "H1" Then
            Return inputRight.Text
        ElseIf labelTop.Text = "H1" Then
            Return inputTop.Text
        ElseIf labelS1.Text = "H1" Then
            Return inputS1.Text
        ElseIf labelS2.Text = "H1" Then
            Return inputS2.Text
        End If
        Return inputLeft.Text
    End Function
    ''' <summary>
    ''' Builds the record array that SaveThis sends, using the same positions loadGlass reads, plus
    ''' width and height at 41 and 42. Slots left unassigned stay Nothing. Quantity, serial, item
    ''' and entered-by are not written.
    ''' </summary>
    Private Function Glass() As String()
        ' Declaring ary(43) gives 44 slots, numbered 0 through 43.
        Dim ary(43) As String
        'Branch
        ary(2) = _Left(cmbBranch.Text, 2)
        'QTNote1
        ary(12) = txtNote1.Text
        'QTNote2
        ary(13) = txtNote2.Text
        'OrderDate
        ary(14) = dtOrdered.Text
        'DueDate as "M/d/yyyy"
        ary(15) = dtDueDate.Value.ToString("M/d/yyyy")
        'Glass Color Code
        ary(31) = cmbGlass.Text
        'GlassTypeID
        ary(16) = lblGlass.Text
        'Shape
        ary(23) = txtShape.Text
        'Manual Single Inputs
        ary(17) = dbl(inputBase.Text)
        ' Each dimension is stored as the number dbl gives, converted back to text inside the
        ' string array.
        ary(18) = dbl(inputLeft.Text)
        ary(19) = dbl(inputRight.Text)
        ary(20) = dbl(inputTop.Text)
        ary(21) = dbl(inputS1.Text)
        ary(22) = dbl(inputS2.Text)
        'edge
        ary(25) = txtEdge.Text
        'process
        ary(24) = txtProcess.Text
        ' Checked is True or False, and True converts to -1, so multiplying by -1 stores 1 when
        ' ticked and 0 when not. loadGlass reads this back as non-zero.
        ary(30) = ckNORREVO.Checked * -1
        'Rush
        ary(11) = ckRush.Checked * -1
        ' Width and height are located by label through displayWidth and displayHeight.
        ary(41) = dbl(displayWidth())
        ary(42) = dbl(displayHeight())

        Return ary
    End Function

    ''' <summary>
    ''' Writes the same form values to every collected ID. Unless Leave in Review is ticked, each ID
    ''' is set to status 1, and the first ID alone gets a log line chosen by the status it had when
    ''' loaded; other statuses log nothing. The tick is cleared afterwards so it does not carry over
    ''' to the next record.
    ''' </summary>
    Private Sub SaveThis()
        For g = 0 To GlassIDs.Count - 1

            'update remaining details to the rest of the items in the serial             
            belratoUpdateGlass(Glass, GlassIDs(g))
            If ckLeaveInReview.Checked = False Then
                belratoSetStatus(GlassIDs(g), 1)
                If g = 0 Then
                    ' Review status logs Entered, while Ordered and Queued log Changed; each line
                    ' quotes the quantity from txtQty.
                    If status = belratoStatus.Review Then
                        logBELRATOScan(GlassIDs(g), "Entered", String.Format("Qty:{0}", txtQty.Text))
                    ElseIf status = belratoStatus.Ordered Then
                        logBELRATOScan(GlassIDs(g), "Changed", String.Format("Qty:{0} After Entered", txtQty.Text))
                    ElseIf status = belratoStatus.Queued Then
                        logBELRATOScan(GlassIDs(g), "Changed", String.Format("Qty:{0} After Entered", txtQty.Text))
                    End If
                End If
            End If
        Next
        ckLeaveInReview.Checked = False
    End Sub

    ''' <summary>
    ''' Saves and closes. liveFeedback keeps this button disabled while errors are listed.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveThis()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Searches reviewList forward from the current entry for the next one to show. ListIndex stays
    ''' -1 when nothing is found, when the current status is not 0, or when there is no list. A
    ''' candidate must still be REVIEW; entries of the current serial with ItemIdx above 1 are
    ''' skipped, another serial is taken, and the same serial is taken only for a different Item
    ''' with ItemIdx 1.
    ''' </summary>
    Private Sub getNextIndex()
        Dim idx As Integer = ListIndex
        ListIndex = -1
        If status <> 0 OrElse reviewList Is Nothing Then Exit Sub
        While ListIndex = -1
            If idx < reviewList.Count - 1 Then
                idx += 1
            Else ' ran out of list, exit
                Exit Sub
            End If
            ' ListIndex is -1 inside the loop, so this test holds whenever the list is not empty.
            If reviewList.Count - 1 > ListIndex Then
                If reviewList(idx).status = "REVIEW" Then
                    ' For example, on serial A with an A entry of ItemIdx 2 and then a B entry
                    ' ahead, the A entry is passed over and the B entry is chosen.
                    If reviewList(idx).serial = txtSerial.Text And reviewList(idx).ItemIdx > 1 Then ' multi-item glass
                        'i found a review item with same serial, but item is not the biggest
                    ElseIf reviewList(idx).serial <> txtSerial.Text Then
                        ListIndex = idx
                    ElseIf reviewList(idx).Item <> txtItem.Text And reviewList(idx).ItemIdx = 1 Then ' main item
                        ListIndex = idx
                    End If
                Else
                    'Item is no longer in REVIEW 
                End If
            End If
        End While
    End Sub

    ''' <summary>
    ''' Saves before moving on. SaveThis leaves the status field as loaded, so the walk still runs
    ''' for a record that was at 0. With no next entry the form closes.
    ''' </summary>
    Private Sub btnNextSave_Click(sender As Object, e As EventArgs) Handles btnNextSave.Click
        SaveThis()
        getNextIndex()
        If ListIndex > -1 Then
            loadGlass()
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Moves to the next eligible entry without saving, so edits to the current record are dropped.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        getNextIndex()
        If ListIndex > -1 Then
            loadGlass()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of getNextIndex walking backward. It stops at index 0 and applies the same REVIEW and
    ''' serial rules.
    ''' </summary>
    Private Sub getPrevIndex()
        Dim idx As Integer = ListIndex
        ListIndex = -1
        If status <> 0 OrElse reviewList Is Nothing Then Exit Sub
        While ListIndex = -1
            If idx > 0 Then
                idx -= 1
            Else ' ran out of list, exit
                Exit Sub
            End If
            If reviewList.Count - 1 > ListIndex Then
                If reviewList(idx).status = "REVIEW" Then
                    If reviewList(idx).serial = txtSerial.Text And reviewList(idx).ItemIdx > 1 Then ' multi-item glass
                        'i found a review item with same serial, but item is not the biggest
                    ElseIf reviewList(idx).serial <> txtSerial.Text Then
                        ListIndex = idx
                    ElseIf reviewList(idx).Item <> txtItem.Text And reviewList(idx).ItemIdx = 1 Then ' main item
                        ListIndex = idx
                    End If
                Else
                    'Item is no longer in REVIEW 
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Loads the previous eligible entry without saving, or closes the form when there is none.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        getPrevIndex()
        If ListIndex > -1 Then
            loadGlass()
        Else
            Me.Close()
        End If
    End Sub

#End Region


End Class
