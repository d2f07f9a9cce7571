Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Extensions
Partial Public Class frmDirectGlassItem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves focus forward among tab-stop controls, including nested ones. Wrap is off, so
    ''' Enter on the last control leaves focus where it is. Setting SuppressKeyPress stops the Enter
    ''' character from reaching the focused control, so no KeyPress is raised for it.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' This searches only the direct children of pEnt (nested is off) and wraps back to the first
    ''' one after the last.
    ''' </summary>
    Private Sub Form1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            pEnt.SelectNextControl(Me.ActiveControl, True, True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Resize fires repeatedly while the window is dragged and also on minimize, when the client
    ''' area is zero-sized, so Display runs for each of these sizes.
    ''' </summary>
    Private Sub frm_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Display returns at once while isLoading is set or work is still Nothing, so resizes
        ' raised while the form is being built copy and draw nothing.
        Display()
    End Sub
    ''' <summary>
    ''' The lite being edited. Controls and the hinge, clamp and euro lists are copied into it by
    ''' Display, so thisItem only changes when Save is clicked.
    ''' </summary>
    Private work As Object

    Private Sub frmDirectGlassItem_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A lite with no panel is new: it gets a fresh drawing of thisType with 3/8 glass, Clear
        ' colour unless one was given, and polished edges.
        If thisItem.panel Is Nothing Then
            If thisColor = "" Then thisColor = "Clear"
            work = newPanel(thisType)
            work.GlassThick = "3/8"
            work.GlassColor = thisColor
            work.EdgeWork = mShowerUnit.edgeWork.Polished
        Else
            ' Setting original marks an edit of an existing lite. Cancel puts it back into
            ' thisItem, and Save skips saveAsDirectConfig when it is set.
            original = thisItem
            thisType = thisItem.gType
            ' copyPanel copies field values one by one, so array fields still point at the lite's
            ' arrays at first. showPanel clones the hinge and clamp arrays, and Display assigns
            ' fresh ones to work.
            work = copyPanel(thisItem.panel, thisType)
        End If
        ' btnClamp_Click uses defaultGTW for a standard clamp's cutout.
        defaultGTW = GTW_Standard
        ' The box is ticked if either the global option or the lite's own flag is set. Display
        ' writes the box back to work.norrevo, so with optNORREVO on, every saved lite carries the
        ' flag.
        ckNORREVO.Checked = optNORREVO Or work.norrevo
    End Sub

    Private Sub frmDirectGlassItem_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' showPanel fills the controls with isLoading forced on, so the change events it raises do
        ' not run Display. Clearing isLoading afterwards lets this one Display do the first copy
        ' and draw.
        showPanel()
        isLoading = False
        Display()
    End Sub

    Private Function newPanel(t As mShowerUnit.gTypes) As Object
        ' Any kind not listed here, whatever its value, gets a cDrawRightPnl.
        Select Case t
            Case gTypes.LeftPanel : Return New cDrawLeftPnl
            Case gTypes.RightNotch : Return New cDrawRightNch
            Case gTypes.LeftNotch : Return New cDrawLeftNch
            Case gTypes.RightDouble : Return New cDrawRightDbl
            Case gTypes.LeftDouble : Return New cDrawLeftDbl
            Case gTypes.HingeDoor : Return New cDrawHingeDoor
            Case gTypes.PivotDoor : Return New cDrawPivotDoor
            Case gTypes.Transom : Return New cDrawTransom
        End Select
        Return New cDrawRightPnl
    End Function

    ''' <summary>
    ''' A new drawing of kind t holding every public value of src that it also has.
    ''' </summary>
    Private Function copyPanel(src As Object, t As mShowerUnit.gTypes) As Object
        Dim dst As Object = newPanel(t)
        For Each fi In src.GetType.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            Dim f As Reflection.FieldInfo = dst.GetType.GetField(fi.Name)
            ' A field is copied only when the target has a public field of the same name and the
            ' exact same type that is not ReadOnly. Fields the new kind lacks are dropped, and
            ' properties are never copied because only GetFields is read.
            If f IsNot Nothing AndAlso Not f.IsInitOnly AndAlso f.FieldType Is fi.FieldType Then f.SetValue(dst, fi.GetValue(src))
        Next
        Return dst
    End Function

    Private Function isDoor() As Boolean
        Return thisType = gTypes.HingeDoor Or thisType = gTypes.PivotDoor
    End Function

    ''' <summary>
    ''' Hinges go on the edge that faces the door: the left edge of a right-hand lite, the right
    ''' edge of a left-hand lite, and on a door the edge away from its handle.
    ''' </summary>
    Private Function hingeEdge() As PanelEdges
        If isDoor() Then
            ' This reads the combo's current text, so each Display after a handle-side change
            ' moves the hinge edge with it.
            If cmbLocation.Text = "Left" Then Return PanelEdges.RightEdge
            Return PanelEdges.LeftEdge
        End If
        If thisType = gTypes.LeftPanel Or thisType = gTypes.LeftNotch Or thisType = gTypes.LeftDouble Then Return PanelEdges.RightEdge
        Return PanelEdges.LeftEdge
    End Function

    ''' <summary>
    ''' Fills the controls from the lite and shows the parts that apply to its kind.
    ''' </summary>
    Private Sub showPanel()
        Dim wasLoading As Boolean = isLoading
        ' Display copies every control into work, so a call made partway through the fill would
        ' overwrite work with controls not yet filled. The caller's isLoading is restored at the
        ' end.
        isLoading = True
        ' Both notch kinds and both double kinds show the first notch panel; only the doubles also
        ' show the second.
        pnlNotch1.Visible = thisType = gTypes.RightNotch Or thisType = gTypes.LeftNotch Or thisType = gTypes.RightDouble Or thisType = gTypes.LeftDouble
        pnlNotch2.Visible = thisType = gTypes.RightDouble Or thisType = gTypes.LeftDouble
        pnlMiter.Visible = Not isDoor()
        pnlHandle.Visible = isDoor()
        pnlClamp.Visible = thisType <> gTypes.PivotDoor
        ckBypass.Visible = thisType = gTypes.HingeDoor
        lblHngPiv.Text = IIf(thisType = gTypes.PivotDoor, "Add Pivot Cutout", "Add Hinge Cutout")

        txtWidth.Text = CStr(work.PanelWidth)
        txtHeight.Text = CStr(work.PanelHeight)
        ' A thickness or colour not in the list falls back to the first entry. Display then writes
        ' that entry into work.
        If cmbThick.Items.Contains(work.GlassThick) Then cmbThick.SelectedItem = work.GlassThick Else cmbThick.SelectedIndex = 0
        If cmbColor.Items.Contains(work.GlassColor) Then cmbColor.SelectedItem = work.GlassColor Else cmbColor.SelectedIndex = 0
        ' Polished is index 1 and anything else is index 0. Display maps index 1 back to Polished
        ' and every other index to Swiped.
        cmbEdge.SelectedIndex = IIf(work.EdgeWork = mShowerUnit.edgeWork.Polished, 1, 0)
        ' BugOption is used directly as the combo index. Display maps index 1 back to oposite and
        ' every other index to Default.
        cmbBug.SelectedIndex = work.BugOption
        ' A quantity of 0 or less is shown as 1, matching the rule Display applies when reading it
        ' back.
        tQty.Text = CStr(IIf(work.Quantity > 0, work.Quantity, 1))
        txtItemTag.Text = work.tag
        txtRad.Text = CStr(work.Radius)

        ' The outage labels store their values as text; Display parses that text back with
        ' dblHOutage and dblVOutage, so the text format is the only copy the form keeps.
        lblLev.Text = levelText(work.LevelBtm)
        lblLevT.Text = levelText(work.LevelTop)
        lblLW.Text = plumbText(work.TaperTL, work.PlumbL, work.PlumbL2)
        lblRW.Text = plumbText(work.TaperTR, work.PlumbR, work.PlumbR2)
        lblPlumbDistL.Text = CStr(work.TaperHL)
        lblPlumbDistR.Text = CStr(work.TaperHR)
        ' Boxes of hidden panels keep whatever text they had. Display skips them too, so work
        ' keeps its own values for those parts.
        If pnlMiter.Visible Then
            txtMiterLeft.Text = CStr(work.MiterL)
            txtMiterRight.Text = CStr(work.MiterR)
        End If
        If pnlNotch1.Visible Then
            txtSeat1.Text = CStr(work.Seat1)
            txtRise1.Text = CStr(work.Rise1)
            lblLev2.Text = levelText(work.LevelSeat1)
            lblPlm1.Text = plumbText("", work.PlumbRise1, 0)
        End If
        If pnlNotch2.Visible Then
            txtSeat2.Text = CStr(work.Seat2)
            txtRise2.Text = CStr(work.Rise2)
            lblLev3.Text = levelText(work.LevelSeat2)
            lblPlm2.Text = plumbText("", work.PlumbRise2, 0)
        End If
        If isDoor() Then
            cmbLocation.SelectedItem = IIf(work.mHandles.mHandleLocation = PanelEdges.LeftEdge, "Left", "Right")
            txtPullSize.Text = CStr(work.mHandles.mHandleSpan)
            txtFromEdge.Text = CStr(work.mHandles.mHandleFromEdge)
            txtFromBottom.Text = CStr(work.mHandles.mHandleFromBtm)
            txtTBSpan.Text = CStr(work.mHandles.mTbarSpan)
            txtHoleSize.Text = CStr(work.mHandles.mHoleSize)
            ckBypass.Checked = thisType = gTypes.HingeDoor AndAlso work.DoorType = cDrawHingeDoor.doorTypes.Duet
        End If
        ' Working on clones means adding or deleting in the lists changes only these arrays until
        ' Display rebuilds work from them.
        hinges = CType(work.mHinges, mShowerUnit.HingeParam()).Clone
        clamps = CType(work.mClamps, pnlHardwareParam()).Clone
        euro = work.mEuroHoles
        ' Index 0 disables the hinge and clamp buttons through their handlers. The euro handler
        ' exits here because isLoading is set.
        cmbHingeFab.SelectedIndex = 0
        cmbClampFab.SelectedIndex = 0
        cmbEuroHoles.SelectedIndex = 0
        isLoading = wasLoading
    End Sub

    ''' <summary>
    ''' Negative values read as a rise and positive as a drop. For example, -0.5 gives "Rise " &amp;
    ''' Frac(0.5), and 0 gives "Level".
    ''' </summary>
    Private Function levelText(v As Single) As String
        If v < 0 Then Return "Rise " & Frac(-v)
        If v > 0 Then Return "Drop " & Frac(v)
        Return "Level"
    End Function

    Private Function plumbText(style As String, v As Single, v2 As Single) As String
        Dim s As String = "Plumb"
        If v < 0 Then s = "In " & Frac(-v)
        If v > 0 Then s = "Out " & Frac(v)
        If v2 <> 0 Then s &= ", " & Frac(Math.Abs(v2))
        If style <> "" Then s = style & " " & s
        Return s
    End Function

    ''' <summary>
    ''' Copies the controls and lists into the lite, draws it and shows its errors and warnings.
    ''' </summary>
    Private Sub Display()
        If isLoading Or work Is Nothing Then Exit Sub
        Dim err As String = ""
        Dim alert As String = ""

        ' Every call rewrites work from all visible controls and the three lists. Because of this,
        ' Display is the one place where edits reach the drawing.
        work.PanelWidth = CSng(dbl(txtWidth.Text))
        work.PanelHeight = CSng(dbl(txtHeight.Text))
        work.GlassThick = cmbThick.Text
        work.GlassColor = cmbColor.Text
        work.EdgeWork = IIf(cmbEdge.SelectedIndex = 1, mShowerUnit.edgeWork.Polished, mShowerUnit.edgeWork.Swiped)
        work.BugOption = IIf(cmbBug.SelectedIndex = 1, BugOptions.oposite, BugOptions.Default)
        ' A quantity of 0, a negative or text that reads as 0 is stored as 1.
        work.Quantity = CInt(IIf(dbl(tQty.Text) > 0, dbl(tQty.Text), 1))
        work.tag = txtItemTag.Text
        work.norrevo = ckNORREVO.Checked
        work.Radius = CSng(dbl(txtRad.Text))
        work.LevelBtm = dblHOutage(lblLev.Text)
        work.LevelTop = dblHOutage(lblLevT.Text)
        setPlumb(lblLW.Text, lblPlumbDistL.Text, "L")
        setPlumb(lblRW.Text, lblPlumbDistR.Text, "R")
        If pnlMiter.Visible Then
            work.MiterL = CSng(dbl(txtMiterLeft.Text))
            work.MiterR = CSng(dbl(txtMiterRight.Text))
        End If
        If pnlNotch1.Visible Then
            work.Seat1 = CSng(dbl(txtSeat1.Text))
            work.Rise1 = CSng(dbl(txtRise1.Text))
            work.LevelSeat1 = dblHOutage(lblLev2.Text)
            work.PlumbRise1 = dblVOutage(lblPlm1.Text)
            ' Or tests both values, so either one at 0 or below raises the error.
            If work.Seat1 <= 0 Or work.Rise1 <= 0 Then err &= "! Enter Seat 1 and Rise 1 of the notch." & vbCrLf
        End If
        If pnlNotch2.Visible Then
            work.Seat2 = CSng(dbl(txtSeat2.Text))
            work.Rise2 = CSng(dbl(txtRise2.Text))
            work.LevelSeat2 = dblHOutage(lblLev3.Text)
            work.PlumbRise2 = dblVOutage(lblPlm2.Text)
            If work.Seat2 <= 0 Or work.Rise2 <= 0 Then err &= "! Enter Seat 2 and Rise 2 of the notch." & vbCrLf
        End If

        ' The lists are applied again on every change, so the drawing's cutouts stay in step.
        work.mHinges = New mShowerUnit.HingeParam() {}
        work.mClamps = New pnlHardwareParam() {}
        work.Cutouts = New mShowerUnit.Fabrication() {}
        ' A fresh HandleParam leaves a door with no handle unless the distance from the edge is
        ' above 0. The hole-size error is only raised when a handle is requested.
        work.mHandles = New HandleParam
        work.HingeLocation = hingeEdge()
        If isDoor() Then
            If thisType = gTypes.HingeDoor Then work.DoorType = IIf(ckBypass.Checked, cDrawHingeDoor.doorTypes.Duet, cDrawHingeDoor.doorTypes.Pacific)
            If dbl(txtFromEdge.Text) > 0 Then
                work.AddHandleFab(IIf(cmbLocation.Text = "Left", PanelEdges.LeftEdge, PanelEdges.RightEdge), CSng(dbl(txtPullSize.Text)), CSng(dbl(txtFromEdge.Text)), CSng(dbl(txtFromBottom.Text)), CSng(dbl(txtTBSpan.Text)), CSng(dbl(txtHoleSize.Text)))
                If dbl(txtHoleSize.Text) <= 0 Then err &= "! Enter the handle hole size." & vbCrLf
            End If
        End If
        ' Each hinge goes through AddHingeFab. A hinge that throws becomes an error line, while
        ' the later hinges are still added, and that error stops the drawing and Save.
        For Each h In hinges
            Try
                work.AddHingeFab(h.mHingeType, h.mHingeLocation, h.mOffsetFrom, h.mHingeOffset, h.mFabDetail)
            Catch ex As Exception
                err &= "! " & ex.Message & vbCrLf
            End Try
        Next
        ' A door's drawing keeps its clamps as a plain list.
        If isDoor() Then
            work.mClamps = clamps.Clone
        Else
            For Each c In clamps
                work.AddHardwareFab(c.mHardwareType, c.mHardwareLocation, c.mOffsetFrom, c.mHardwareOffset, c.mFabDetail)
            Next
        End If
        work.mEuroHoles = euro

        If work.PanelWidth <= 0 Then err &= "! Enter Width." & vbCrLf
        If work.PanelHeight <= 0 Then err &= "! Enter Height." & vbCrLf
        ' Size limits are checked only once there are no errors, and they only warn, so a lite
        ' over the maximum can still be saved.
        If err = "" Then
            If work.PanelWidth > work.maxWidth Then alert &= "! Width is over the " & Frac(work.maxWidth) & " maximum." & vbCrLf
            If work.PanelHeight > work.maxHeight Then alert &= "! Height is over the " & Frac(work.maxHeight) & " maximum." & vbCrLf
        End If

        lblPanel.Text = work.panelName
        ' The name and lists are refreshed even when there are errors, so deletions show at once.
        fillLists()

        ' With errors, pic keeps the last good drawing, and Save refuses to store the lite.
        If err = "" Then
            Dim bmp As New Bitmap(400, 625)
            Dim grf As Graphics = Graphics.FromImage(bmp)
            grf.FillRectangle(Brushes.White, 0, 0, 400, 625)
            Try
                ' A failure while drawing is only a warning, so it does not stop Save.
                work.DrawPanel(grf)
            Catch ex As Exception
                alert &= "! " & ex.Message & vbCrLf
            End Try
            grf.Dispose()
            pic.Image = bmp
        End If

        ' Errors take precedence over warnings. bSave_Click looks for the word ERRORS in this box
        ' to decide whether to save.
        If Len(err) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbCrLf & err
        ElseIf Len(alert) > 0 Then
            txtHelp.ForeColor = Color.Orange
            txtHelp.Text = "ATTENTION : " & vbCrLf & alert
        Else
            txtHelp.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A wall label holds an outage, or a style (Upper, Lower, K-Cut) and its outage with the
    ''' style's height in the distance label.
    ''' </summary>
    Private Sub setPlumb(txt As String, dist As String, side As String)
        Dim style As String = ""
        ' A style word is taken as exactly five characters, as Upper, Lower and K-Cut are. For
        ' example, "Upper In 1/4" splits into style "Upper" and outage "In 1/4".
        If _Left(txt, 1) = "U" Or _Left(txt, 1) = "L" Or _Left(txt, 1) = "K" Then
            style = _Left(txt, 5)
            txt = Mid(txt, 6).Trim
        End If
        If side = "L" Then
            work.TaperTL = style
            ' The height comes from the distance label only for a styled wall; a plain outage
            ' stores 0.
            work.TaperHL = CSng(IIf(style = "", 0, dbl(dist)))
            work.PlumbL = dblVOutage(txt)
            work.PlumbL2 = dblVOutage2(txt)
        Else
            work.TaperTR = style
            work.TaperHR = CSng(IIf(style = "", 0, dbl(dist)))
            work.PlumbR = dblVOutage(txt)
            work.PlumbR2 = dblVOutage2(txt)
        End If
    End Sub

    Private Function edgeName(e As PanelEdges) As String
        Select Case e
            Case PanelEdges.TopEdge : Return "Top"
            Case PanelEdges.BtmEdge : Return "Bottom"
            Case PanelEdges.LeftEdge : Return "Left"
            Case PanelEdges.RightEdge : Return "Right"
        End Select
        ' Any other edge value is shown by its enum name.
        Return e.ToString
    End Function

    Private Sub fillLists()
        ' Rows are added in array order, so row i of each list is hinges(i) or clamps(i).
        ' lv_DoubleClick and the delete menus rely on that.
        lv1.Items.Clear()
        For Each h In hinges
            Dim li As ListViewItem = lv1.Items.Add(h.mFabDetail.ToString)
            li.SubItems.Add(Frac(h.mHingeOffset))
            li.SubItems.Add(edgeName(h.mOffsetFrom))
        Next
        lv2.Items.Clear()
        For Each c In clamps
            Dim li As ListViewItem = lv2.Items.Add(c.mFabDetail.ToString)
            li.SubItems.Add(edgeName(c.mHardwareLocation))
            li.SubItems.Add(Frac(c.mHardwareOffset))
            li.SubItems.Add(edgeName(c.mOffsetFrom))
        Next
        lv3.Items.Clear()
        ' A euro row is shown only when there is a top hole, the same test editEuro uses to accept
        ' the dialog's values.
        If euro.mTopHole > 0 Then
            Dim li As ListViewItem = lv3.Items.Add(Frac(euro.mTopDist))
            li.SubItems.Add(Frac(euro.mTopHole))
            li.SubItems.Add(Frac(euro.mLeftEdge))
            li.SubItems.Add(Frac(euro.mRightEdge))
            li.SubItems.Add(Frac(euro.mBtmDist))
            li.SubItems.Add(Frac(euro.mBtmHole))
        End If
    End Sub

    ''' <summary>
    ''' Combos and the checkbox redraw at once; text boxes redraw on Validating instead.
    ''' </summary>
    Private Sub controls_Changed(sender As Object, e As EventArgs) Handles cmbThick.SelectedIndexChanged, cmbColor.SelectedIndexChanged, cmbEdge.SelectedIndexChanged, cmbBug.SelectedIndexChanged, cmbLocation.SelectedIndexChanged, ckBypass.CheckedChanged
        Display()
    End Sub

    Private Sub txt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtWidth.Validating, txtHeight.Validating, txtSeat1.Validating, txtRise1.Validating, txtSeat2.Validating, txtRise2.Validating,
        txtMiterLeft.Validating, txtMiterRight.Validating, txtRad.Validating, txtPullSize.Validating, txtFromEdge.Validating, txtFromBottom.Validating, txtTBSpan.Validating, txtHoleSize.Validating,
        tQty.Validating, txtItemTag.Validating
        ' A box is accepted when it is blank, numeric, or gives a non-zero Decm. Cancel keeps
        ' focus in a rejected box. The tag box skips the check.
        If sender IsNot txtItemTag AndAlso Trim(sender.Text) <> "" AndAlso Not IsNumeric(sender.Text) AndAlso Decm(sender.Text) = 0 Then
            MsgBox("Enter as  Decimal, Fraction or 16th notation", MsgBoxStyle.Critical, "Entry Not Accepted")
            e.Cancel = True
            Exit Sub
        End If
        Display()
    End Sub

    ''' <summary>
    ''' A double click fills a handle box with the standard value from the settings.
    ''' </summary>
    Private Sub handle_DoubleClick(sender As Object, e As EventArgs) Handles txtPullSize.DoubleClick, txtFromEdge.DoubleClick, txtFromBottom.DoubleClick, txtHoleSize.DoubleClick
        If sender Is txtPullSize Then
            ' The pull size is the part of optHandle's name after its first underscore. For
            ' example, a value named X_8 gives "8", and a name with no underscore gives "0".
            Dim parts() As String = Split(optHandle.ToString, "_")
            txtPullSize.Text = IIf(parts.Length > 1, parts(1), "0")
        ElseIf sender Is txtFromEdge Then
            txtFromEdge.Text = CStr(Decm(optHandleEdge))
        ElseIf sender Is txtFromBottom Then
            txtFromBottom.Text = CStr(Decm(optHandleBottom))
        ElseIf sender Is txtHoleSize Then
            txtHoleSize.Text = CStr(Decm(optHandleHole))
        End If
        Display()
    End Sub

    Private Sub lblPanel_Click(sender As Object, e As EventArgs) Handles lblPanel.Click
        ' Each click turns the lite into the next kind of glass, keeping its values.
        thisType = CType((thisType + 1) Mod [Enum].GetValues(GetType(gTypes)).Length, gTypes)
        work = copyPanel(work, thisType)
        showPanel()
        Display()
    End Sub

    Private Sub Level_Click(sender As Object, e As EventArgs) Handles lblLev.Click, lblLevT.Click, lblLev2.Click, lblLev3.Click
        ' The last character of the label's Tag picks the outage direction. frmOutage is the
        ' default instance, and disposing it after use means the next click gets a fresh dialog.
        frmOutage.HV = _Right(sender.Tag, 1)
        frmOutage.LR = "R"
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()
        Display()
    End Sub

    ''' <summary>
    ''' Right click on a wall label edits a partial outage and its height, left click the outage.
    ''' </summary>
    Private Sub Plumb_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLW.MouseDown, lblRW.MouseDown, lblPlm1.MouseDown, lblPlm2.MouseDown
        ' The first character of the Tag picks the side. Only the two wall labels open the
        ' partial-outage dialog on a right click; notch labels always use frmOutage.
        Dim side As String = IIf(_Left(sender.Tag, 1) = "L", "L", "R")
        If e.Button = MouseButtons.Right And (sender Is lblLW Or sender Is lblRW) Then
            frmOutage2.Dist = IIf(side = "L", lblPlumbDistL.Text, lblPlumbDistR.Text)
            frmOutage2.LR = side
            frmOutage2.val = sender.text
            frmOutage2.ShowDialog()
            ' The dialog can change the height as well as the outage, so both labels are written
            ' back before Display parses them.
            If side = "L" Then lblPlumbDistL.Text = frmOutage2.Dist Else lblPlumbDistR.Text = frmOutage2.Dist
            sender.text = frmOutage2.val
            frmOutage2.Dispose()
        Else
            frmOutage.HV = "V"
            frmOutage.LR = side
            frmOutage.val = sender.text
            frmOutage.ShowDialog()
            sender.text = frmOutage.val
            frmOutage.Dispose()
        End If
        Display()
    End Sub

    ''' <summary>
    ''' The two fonts are shared by all outage labels to underline the one under the mouse.
    ''' </summary>
    Private hoverFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold Or FontStyle.Underline)
    Private plainFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

    Private Sub labels_MouseEnter(sender As Object, e As EventArgs) Handles lblLev.MouseEnter, lblLevT.MouseEnter, lblLev2.MouseEnter, lblLev3.MouseEnter, lblLW.MouseEnter, lblRW.MouseEnter, lblPlm1.MouseEnter, lblPlm2.MouseEnter
        sender.Font = hoverFont
    End Sub

    Private Sub labels_MouseLeave(sender As Object, e As EventArgs) Handles lblLev.MouseLeave, lblLevT.MouseLeave, lblLev2.MouseLeave, lblLev3.MouseLeave, lblLW.MouseLeave, lblRW.MouseLeave, lblPlm1.MouseLeave, lblPlm2.MouseLeave
        sender.Font = plainFont
    End Sub

    Private Sub txtHelp_GotFocus(sender As Object, e As EventArgs) Handles txtHelp.GotFocus
        ' Sends focus straight on so the help box is never edited.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    ''' <summary>
    ''' Asks for a distance along an edge; Nothing when cancelled or not a measure.
    ''' </summary>
    Private Function askDistance(prompt As String, def As String) As String
        Dim s As String = InputBox(prompt, "Distance", def)
        ' InputBox returns an empty string on Cancel, so Cancel and an empty entry both give
        ' Nothing.
        If s = "" Then Return Nothing
        If Not IsNumeric(s) AndAlso Decm(s) = 0 Then
            MsgBox("Enter as  Decimal, Fraction or 16th notation", MsgBoxStyle.Critical, "Entry Not Accepted")
            Return Nothing
        End If
        ' The result is a plain decimal number in text, which callers turn into a Single with
        ' CSng.
        Return CStr(IIf(IsNumeric(s), dbl(s), Decm(s)))
    End Function

    Private Sub cmbHingeFab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHingeFab.SelectedIndexChanged
        ' Index 0 disables the button, which btnHinge_Click also checks.
        btnHinge.Enabled = cmbHingeFab.SelectedIndex > 0
    End Sub

    Private Sub cmbClampFab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbClampFab.SelectedIndexChanged
        btnClamp.Enabled = cmbClampFab.SelectedIndex > 0
    End Sub

    Private Sub btnHinge_Click(sender As Object, e As EventArgs) Handles btnHinge.Click
        If cmbHingeFab.SelectedIndex < 1 Then Exit Sub
        Dim h As New mShowerUnit.HingeParam
        Dim heavy As Boolean = cmbHingeFab.Text = "Heavy Duty"
        h.mHingeType = IIf(heavy, HingeTypes.HeavyDutyHinge, HingeTypes.DeluxeHinge)
        ' A pivot door gets pivot cutouts. Otherwise a heavy-duty hinge takes B_HD_MM or M_HD_SQ
        ' according to custDefaultHDMM, and a deluxe hinge takes D_SD_MM.
        If thisType = gTypes.PivotDoor Then
            h.mFabDetail = IIf(heavy, cutoutDetails.H_HD_PV, cutoutDetails.E_SD_PV)
        ElseIf heavy Then
            h.mFabDetail = IIf(custDefaultHDMM, cutoutDetails.B_HD_MM, cutoutDetails.M_HD_SQ)
        Else
            h.mFabDetail = cutoutDetails.D_SD_MM
        End If
        ' The edge is stored in the hinge when it is added. A later change of handle side does not
        ' move hinges already in the list.
        h.mHingeLocation = hingeEdge()
        Dim fromTop As Boolean = MsgBox("Measure the hinge from the top edge?" & vbCrLf & "(No measures from the bottom)", MsgBoxStyle.YesNo, lblHngPiv.Text) = MsgBoxResult.Yes
        h.mOffsetFrom = IIf(fromTop, PanelEdges.TopEdge, PanelEdges.BtmEdge)
        ' The setting is offered only for the first hinge; later hinges are offered the last
        ' distance entered, whichever edge they measure from.
        If lastHinge = "" Then lastHinge = CStr(IIf(fromTop, HngEdgeTop, HngEdgeBtm))
        Dim d As String = askDistance("Distance from the " & edgeName(h.mOffsetFrom) & " edge", lastHinge)
        If d Is Nothing Then Exit Sub
        h.mHingeOffset = CSng(d)
        lastHinge = d
        ' This grows the array by one and puts the new hinge last. It needs hinges to be an array,
        ' which showPanel sets.
        ReDim Preserve hinges(hinges.Length)
        hinges(hinges.Length - 1) = h
        ' Resetting to index 0 disables the button until another type is picked.
        cmbHingeFab.SelectedIndex = 0
        Display()
    End Sub

    Private Sub btnClamp_Click(sender As Object, e As EventArgs) Handles btnClamp.Click
        If cmbClampFab.SelectedIndex < 1 Then Exit Sub
        Dim c As New pnlHardwareParam
        ' Index 1 is a standard clamp cut from defaultGTW, index 2 is GTG with GTG_90_M, and index
        ' 3 is a clamp with a slot.
        Select Case cmbClampFab.SelectedIndex
            Case 1
                c.mHardwareType = pnlHardwareTypes.Clamp
                c.mFabDetail = setStdFab(defaultGTW)
            Case 2
                c.mHardwareType = pnlHardwareTypes.GTG
                c.mFabDetail = cutoutDetails.GTG_90_M
            Case 3
                c.mHardwareType = pnlHardwareTypes.Clamp
                c.mFabDetail = cutoutDetails.SLOT
        End Select
        ' The wall side of a lite is the one away from its hinges.
        Dim wall As String = IIf(hingeEdge() = PanelEdges.LeftEdge, "Right", "Left")
        Dim edge As String = InputBox("Edge of the clamp: Left, Right, Top or Bottom", "Clamp Location", wall)
        ' Only the first letter counts, in any case. Cancel or any other answer adds no clamp.
        Select Case UCase(_Left(Trim(edge), 1))
            Case "L" : c.mHardwareLocation = PanelEdges.LeftEdge
            Case "R" : c.mHardwareLocation = PanelEdges.RightEdge
            Case "T" : c.mHardwareLocation = PanelEdges.TopEdge
            Case "B" : c.mHardwareLocation = PanelEdges.BtmEdge
            Case Else : Exit Sub
        End Select
        ' Clamps on a side edge are measured from the top or bottom; clamps on the top or bottom
        ' edge are measured from the left or right.
        If c.mHardwareLocation = PanelEdges.LeftEdge Or c.mHardwareLocation = PanelEdges.RightEdge Then
            c.mOffsetFrom = IIf(MsgBox("Measure the clamp from the top edge?" & vbCrLf & "(No measures from the bottom)", MsgBoxStyle.YesNo, "Clamp") = MsgBoxResult.Yes, PanelEdges.TopEdge, PanelEdges.BtmEdge)
        Else
            c.mOffsetFrom = IIf(MsgBox("Measure the clamp from the left edge?" & vbCrLf & "(No measures from the right)", MsgBoxStyle.YesNo, "Clamp") = MsgBoxResult.Yes, PanelEdges.LeftEdge, PanelEdges.RightEdge)
        End If
        If lastGTW = "" Then lastGTW = CStr(vClampEdge)
        Dim d As String = askDistance("Distance from the " & edgeName(c.mOffsetFrom) & " edge", lastGTW)
        If d Is Nothing Then Exit Sub
        c.mHardwareOffset = CSng(d)
        lastGTW = d
        ReDim Preserve clamps(clamps.Length)
        clamps(clamps.Length - 1) = c
        cmbClampFab.SelectedIndex = 0
        Display()
    End Sub

    Private Sub cmbEuroHoles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEuroHoles.SelectedIndexChanged
        ' The combo index is cast straight to myType, so the combo's item order must follow that
        ' enum. Index 0 is the blank choice, and resetting to it re-enters this handler, which
        ' then exits.
        If isLoading Or cmbEuroHoles.SelectedIndex < 1 Then Exit Sub
        editEuro(CType(cmbEuroHoles.SelectedIndex, frmDirectEuroHoles.myType))
        cmbEuroHoles.SelectedIndex = 0
    End Sub

    Private Sub editEuro(t As frmDirectEuroHoles.myType)
        ' Display runs first so work holds the current controls before the dialog sees the lite.
        ' It runs again afterwards to draw any new holes.
        Display()
        Dim lite As New mShowerUnit.glsLite
        lite.panel = work
        lite.gType = thisType
        frmDirectEuroHoles.thisType = t
        frmDirectEuroHoles.thisItem = euro
        frmDirectEuroHoles.thispanel = lite
        frmDirectEuroHoles.ShowDialog()
        ' The dialog writes thisItem only when its values pass.
        If frmDirectEuroHoles.thisItem.mTopHole > 0 Then euro = frmDirectEuroHoles.thisItem
        frmDirectEuroHoles.Dispose()
        Display()
    End Sub

    Private Sub lv_MouseDown(sender As Object, e As MouseEventArgs) Handles lv1.MouseDown, lv2.MouseDown, lv3.MouseDown
        If e.Button <> MouseButtons.Right Then Exit Sub
        If sender Is lv1 Then popupH.Show(sender, e.Location)
        If sender Is lv2 Then popupC.Show(sender, e.Location)
        If sender Is lv3 Then popupE.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' A double click changes the distance of the hinge or clamp, or the euro holes.
    ''' </summary>
    Private Sub lv_DoubleClick(sender As Object, e As EventArgs) Handles lv1.DoubleClick, lv2.DoubleClick, lv3.DoubleClick
        If sender.SelectedIndices.Count = 0 Then Exit Sub
        ' The selected row index is used directly as the array index, which relies on fillLists
        ' adding rows in array order.
        Dim i As Integer = sender.SelectedIndices(0)
        If sender Is lv1 Then
            Dim d As String = askDistance("Distance from the " & edgeName(hinges(i).mOffsetFrom) & " edge", CStr(hinges(i).mHingeOffset))
            If d Is Nothing Then Exit Sub
            hinges(i).mHingeOffset = CSng(d)
        ElseIf sender Is lv2 Then
            Dim d As String = askDistance("Distance from the " & edgeName(clamps(i).mOffsetFrom) & " edge", CStr(clamps(i).mHardwareOffset))
            If d Is Nothing Then Exit Sub
            clamps(i).mHardwareOffset = CSng(d)
        Else
            Dim t As frmDirectEuroHoles.myType = frmDirectEuroHoles.myType.FourHole
            ' A bottom hole means four holes. Without one, holes on both edges mean two, and
            ' anything else means one.
            If euro.mBtmHole <= 0 Then t = IIf(euro.mLeftEdge > 0 And euro.mRightEdge > 0, frmDirectEuroHoles.myType.TwoHole, frmDirectEuroHoles.myType.OneHole)
            editEuro(t)
            Exit Sub
        End If
        Display()
    End Sub

    Private Sub mnuDeleteH_Click(sender As Object, e As EventArgs) Handles mnuDeleteH.Click
        If lv1.SelectedIndices.Count = 0 Then Exit Sub
        ' The array goes through a List so the selected entry can be removed and the rest kept in
        ' order.
        Dim l As List(Of mShowerUnit.HingeParam) = hinges.ToList
        l.RemoveAt(lv1.SelectedIndices(0))
        hinges = l.ToArray
        Display()
    End Sub

    Private Sub mnuDeleteC_Click(sender As Object, e As EventArgs) Handles mnuDeleteC.Click
        If lv2.SelectedIndices.Count = 0 Then Exit Sub
        Dim l As List(Of pnlHardwareParam) = clamps.ToList
        l.RemoveAt(lv2.SelectedIndices(0))
        clamps = l.ToArray
        Display()
    End Sub

    Private Sub mnuDeleteE_Click(sender As Object, e As EventArgs) Handles mnuDeleteE.Click
        ' A new EuroParam replaces the holes; fillLists then shows no euro row if its top hole is
        ' not above 0.
        euro = New mShowerUnit.EuroParam
        Display()
    End Sub

    Private Sub btnhelper_MouseDown(sender As Object, e As MouseEventArgs) Handles btnhelper.MouseDown
        popupD.Show(btnhelper, e.Location)
    End Sub

    ''' <summary>
    ''' A lite trapped on three sides loses the wall deduction on both sides and the bottom one;
    ''' on two sides, one wall and the bottom.
    ''' </summary>
    Private Sub mnuDeduct_Click(sender As Object, e As EventArgs) Handles mnuHi3.Click, mnuHi2.Click, mnuCL3.Click, mnuCl2.Click
        Dim wall, btm As Single
        If sender Is mnuHi3 Or sender Is mnuHi2 Then
            wall = Decm(dedWHI) : btm = Decm(dedBHI)
        Else
            wall = Decm(dedWCL) : btm = Decm(dedBCL)
        End If
        ' The Hi items use the dedWHI and dedBHI settings, the CL items dedWCL and dedBCL. For
        ' example, the three-sided case with a 30 width and a wall deduction of 0.25 passes 30 - 2
        ' * 0.25 = 29.5 to RoundUp16; height always loses one bottom deduction.
        Dim sides As Integer = IIf(sender Is mnuHi3 Or sender Is mnuCL3, 2, 1)
        txtWidth.Text = CStr(RoundUp16(dbl(txtWidth.Text) - sides * wall))
        txtHeight.Text = CStr(RoundUp16(dbl(txtHeight.Text) - btm))
        Display()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Only an existing lite is put back; a new one leaves thisItem as it was.
        If original IsNot Nothing Then thisItem = original
        Me.Close()
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        ' Display refreshes the help text first, so the ERRORS check reflects the controls as they
        ' are now.
        Display()
        If InStr(txtHelp.Text, "ERRORS") > 0 Then
            MsgBox(txtHelp.Text, MsgBoxStyle.Critical, "Glass Only")
            Exit Sub
        End If
        Dim lite As New mShowerUnit.glsLite
        lite.panel = work
        lite.gType = thisType
        ' The picture is the last drawing made without errors, which Display produced a moment
        ' before.
        lite.bmp = pic.Image
        thisItem = lite
        ' Opened on its own, the lite is saved as a new direct glass configuration.
        If original Is Nothing Then saveAsDirectConfig()
        Me.Close()
    End Sub

    Private Sub saveAsDirectConfig()
        Dim newSerial As Long = dbGetNextSerial()
        ' With a serial of 0 or less nothing is written, and thisItem still holds the new lite.
        If newSerial <= 0 Then Exit Sub
        Dim file As String = tmpPath & newSerial & ".xml"
        Dim cfg As New tDirect
        cfg.panels = New mShowerUnit.glsLite() {thisItem}
        DirectConfigSave(file, cfg)
        dbConfigInsert(newSerial, file, "Direct Glass")
        ' SerialNum holds the new serial only around the BOM steps and gets its old value back
        ' afterwards.
        Dim oldSerial As Long = SerialNum
        SerialNum = newSerial
        CalculateDirectGlassBOM(cfg)
        SaveBOM(newSerial, "Direct")
        SerialNum = oldSerial
        MsgBox("Direct Glass order saved" & vbNewLine & "Serial number is : " & newSerial, MsgBoxStyle.Information, newSerial & " Created")
    End Sub
End Class
