' Edits the five hole and cutout dimensions of one hinge or clamp fabrication detail. It shows a
' live preview and stores the result back into shared module fields as a ", "-joined string of
' five numbers. The type combo picks which detail combo is active. Picking a detail loads its
' stored string into the text boxes through fillDetail. Every change then runs display, which sets
' field visibility, redraws the preview with FabCutout and enables Save through Valid. Text edits
' are tracked from GotFocus to Validating so a change can be mirrored into a paired dimension.
Imports QE_Creator.mGlobal

Public Class frmFabrication
    ''' <summary>
    ''' Value a text box held when it gained focus, shared by all five boxes. Validating reads it
    ''' back, so it depends on each box's GotFocus running before its own Validating.
    ''' </summary>
    Dim startVal As Single

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter acts like Tab, moving to the next tab-stop control, and SuppressKeyPress keeps
            ' the key from reaching the focused control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmfabrication_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting the index raises cmbtype_SelectedIndexChanged, so the opening form already has a
        ' detail loaded and a preview drawn.
        cmbType.SelectedIndex = 0
    End Sub

    Private Sub cmbtype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        ' Index 0 takes the hinge path. The clamp combo is cleared before the hinge is chosen,
        ' because clearing fires its handler, which overwrites the text boxes; this order lets the
        ' hinge values be written last.
        If sender.selectedindex = 0 Then
            cmbClamp.SelectedIndex = -1
            cmbHinge.SelectedIndex = selectHingeFromCurrentFab()

        Else
            cmbHinge.SelectedIndex = -1
            cmbClamp.SelectedIndex = 0
        End If
        display()
    End Sub

    Private Function selectHingeFromCurrentFab() As Integer
        ' Maps the fab letter shown on frmPacific to a hinge combo index, in the same A..R order
        ' as the hinge members saved in btnSave. An unmatched letter leaves sel at 0, the first
        ' hinge.
        Dim sel As Integer
        Select Case frmPacific.lblFab.Text
            Case "A"
                sel = 0
            Case "B"
                sel = 1
            Case "C"
                sel = 2
            Case "D"
                sel = 3
            Case "E"
                sel = 4
            Case "H"
                sel = 5
            Case "K"
                sel = 6
            Case "M"
                sel = 7
            Case "R"
                sel = 8
        End Select

        Return sel

    End Function


    Private Sub display()

        ' Visibility is keyed to the exact item texts "Clamps" and "Hinges". Any other text hides
        ' both detail combos.
        cmbClamp.Visible = cmbType.Text = "Clamps"
        cmbHinge.Visible = cmbType.Text = "Hinges"

        txtHoleSpan.Visible = cmbType.Text = "Hinges"
        txtCutoutDepth.Visible = cmbType.Text = "Hinges"
        lblHoleSpan.Visible = cmbType.Text = "Hinges"
        lblCutoutDepth.Visible = cmbType.Text = "Hinges"
        Label5.Visible = True
        txtCutoutSpan.Visible = True

        ' For clamps, cutout span starts disabled. Only GTW_MM and GTW_V enable it again, and SLOT
        ' hides it and its label entirely.
        If cmbType.Text = "Clamps" Then
            txtCutoutSpan.Enabled = False
            If CutoutDetail_fromString(cmbClamp.Text) = cutoutDetails.GTW_MM Then
                txtHoleSpan.Visible = True
                txtCutoutDepth.Visible = True
                lblHoleSpan.Visible = True
                lblCutoutDepth.Visible = True
                txtCutoutSpan.Enabled = True

            ElseIf CutoutDetail_fromString(cmbClamp.Text) = cutoutDetails.GTW_V Then
                txtCutoutSpan.Enabled = True

            ElseIf CutoutDetail_fromString(cmbClamp.Text) = cutoutDetails.GTW_2O Then

                lblHoleSpan.Visible = True
                txtHoleSpan.Visible = True

            ElseIf CutoutDetail_fromString(cmbClamp.Text) = cutoutDetails.SLOT Then

                lblHoleSpan.Visible = True
                txtHoleSpan.Visible = True
                Label5.Visible = False
                txtCutoutSpan.Visible = False
            End If

        Else
            txtCutoutSpan.Enabled = True
        End If

        ' If the type text matches neither item, sel keeps the enum's default value.
        Dim sel As cutoutDetails
        If cmbType.Text = "Hinges" Then sel = CutoutDetail_fromString(cmbHinge.Text)
        If cmbType.Text = "Clamps" Then sel = CutoutDetail_fromString(cmbClamp.Text)

        ' The preview is built from the current box texts, so it reflects unsaved edits.
        Dim vals As String = collectVals()
        Dim stnd As Boolean = isStandardCutoutDetail(sel, vals)
        pic.Image = FabCutout(vals, stnd)

        ' Valid shows a message box for the first rule that fails, so each refresh with invalid
        ' values shows that message.
        btnSave.Enabled = Valid()

    End Sub

    Private Sub txtGotFocus(sender As Object, e As EventArgs) _
    Handles txtHoleDepth.GotFocus,
                      txtCutoutSpan.GotFocus,
                      txtCutoutDepth.GotFocus,
                      txtHoleSpan.GotFocus,
                      txtHoleDiameter.GotFocus
        ' The value is narrowed to Single here, so the comparison in txt_LostFocus is also made in
        ' Single to avoid false changes.
        startVal = dbl(sender.text)

    End Sub


    ''' <summary>
    ''' Wired to Validating, so it runs when focus leaves a box.
    ''' </summary>
    Private Sub txt_LostFocus(sender As Object, e As EventArgs) _
        Handles txtHoleDepth.Validating,
                      txtCutoutSpan.Validating,
                      txtCutoutDepth.Validating,
                      txtHoleSpan.Validating,
                      txtHoleDiameter.Validating
        If cmbType.Text = "Hinges" Then
            If startVal <> CSng(dbl(sender.text)) Then
                ' diff is old minus new, and the partner has diff subtracted, so both move the
                ' same way. Example: hole depth 0.5 → 0.75 gives diff −0.25, and a cutout depth of
                ' 1.0 becomes 1.25 if the user answers Yes.
                Dim diff As Single = startVal - dbl(sender.text)

                If sender.Name = "txtHoleDepth" Then
                    If MsgBox("Change cutout depth equally", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        txtCutoutDepth.Text = dbl(txtCutoutDepth.Text) - diff
                    End If

                ElseIf sender.name = "txtCutoutDepth" Then
                    If MsgBox("Change hole depth equally", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        txtHoleDepth.Text = dbl(txtHoleDepth.Text) - diff
                    End If

                ElseIf sender.name = "txtHoleSpan" Then
                    If MsgBox("Change cutout span equally", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        txtCutoutSpan.Text = dbl(txtCutoutSpan.Text) - diff
                    End If

                ElseIf sender.name = "txtCutoutSpan" Then
                    If MsgBox("Change hole span equally", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        txtHoleSpan.Text = dbl(txtHoleSpan.Text) - diff
                    End If

                End If

            End If
        ElseIf cmbType.Text = "Clamps" Then
            If startVal <> CSng(dbl(sender.text)) Then
                Dim diff As Single = startVal - dbl(sender.text)
                Dim sel As cutoutDetails = CutoutDetail_fromString(cmbClamp.Text)

                ' For a GTW_U clamp, a hole diameter change is copied into cutout span without
                ' asking. Example: diameter 1 → 1.25 turns a span of 2 into 2.25.
                If sender.name = "txtHoleDiameter" And sel = cutoutDetails.GTW_U Then
                    txtCutoutSpan.Text = dbl(txtCutoutSpan.Text) - diff
                End If


            End If

        End If
        ' Runs whether or not anything changed, refreshing the preview and Save state.
        display()
    End Sub

    Private Sub cmbClamp_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cmbHinge.SelectedIndexChanged, cmbClamp.SelectedIndexChanged

        ' Shared by both detail combos, so sender is whichever combo changed.
        Dim sel As cutoutDetails = CutoutDetail_fromString(sender.text)
        ' Zeroing first means a detail whose stored string is empty, which fillDetail ignores,
        ' shows zeros rather than the previous detail's numbers.
        fillDetail("0, 0, 0, 0, 0")
        fillDetail(getCutoutDetails(sel))
        ' When the parsed detail is enum value 0, display is skipped here. The type-change handler
        ' calls display itself afterward.
        If sel = 0 Then Exit Sub
        display()
    End Sub

    Private Sub fillDetail(val As String)
        If val = "" Then Exit Sub
        ' Expects five parts in the order hole depth, hole diameter, hole span, cutout depth,
        ' cutout span, matching collectVals. A string with fewer parts throws on indexing.
        Dim s() As String = Split(val, ", ")

        txtHoleDepth.Text = s(0)
        txtHoleDiameter.Text = s(1)
        txtHoleSpan.Text = s(2)
        txtCutoutDepth.Text = s(3)
        txtCutoutSpan.Text = s(4)

    End Sub

    Private Sub lblReset_Click(sender As Object, e As EventArgs) Handles lblReset.Click

        ' OK resets the stored values through resetCutoutDetail and reloads the boxes from them.
        ' display runs on Cancel as well.
        If MsgBox("Reset this fabrication to standard values. " & vbCrLf &
                  "This change will be saved!",
                  MsgBoxStyle.OkCancel, "Fabrication Details") = MsgBoxResult.Ok Then

            Dim this As cutoutDetails
            If cmbType.Text = "Hinges" Then
                this = CutoutDetail_fromString(cmbHinge.Text)
                resetCutoutDetail(this)
                fillDetail(getCutoutDetails(this))

            Else
                this = CutoutDetail_fromString(cmbClamp.Text)
                resetCutoutDetail(this)
                fillDetail(getCutoutDetails(this))
            End If

        End If

        display()


    End Sub

    ''' <summary>
    ''' Rules are checked in order. The first failure shows its message and returns False, and the
    ''' later rules are not checked.
    ''' </summary>
    Private Function Valid() As Boolean

        If cmbType.Text = "Hinges" Then

            If dbl(txtHoleDepth.Text) > dbl(txtCutoutDepth.Text) Then
                MsgBox("Hole Depth can not be greater than Cutout Depth")
                Return False
            End If

            If dbl(txtHoleSpan.Text) > dbl(txtCutoutSpan.Text) Then
                MsgBox("Hole Span can not be greater than Cutout Span")
                Return False
            End If

            ' The hole's outer edge must reach the cutout depth. Example: depth 0.5 with diameter
            ' 1 reaches 1.0, which fails against a cutout depth of 1.25.
            If dbl(txtHoleDepth.Text) + dbl(txtHoleDiameter.Text) / 2 < dbl(txtCutoutDepth.Text) Then
                MsgBox("Hole Depth plus Radius can not be less than Cutout Depth")
                Return False
            End If

            If dbl(txtHoleSpan.Text) + dbl(txtHoleDiameter.Text) < dbl(txtCutoutSpan.Text) Then
                MsgBox("Hole Span plus Diameter can not be less than Cutout Span")
                Return False
            End If

            If dbl(txtHoleSpan.Text) < 1.5 OrElse dbl(txtHoleSpan.Text) > 3.5 Then
                MsgBox("Hole Span can not be less than 1.5 or greater than 3.5")
                Return False
            End If

        Else

            If CutoutDetail_fromString(cmbClamp.Text) = cutoutDetails.GTW_V Then
                If dbl(txtCutoutSpan.Text) <> 0 Then

                    If dbl(txtCutoutSpan.Text) = dbl(txtHoleDiameter.Text) Then
                        MsgBox("V-Notch Cutout Span can not be equal to the Hole Diameter")
                        Return False
                    End If
                End If
            End If
            ' A cutout span of −1 or 0 is exempt from the minimum. Any other span must be at least
            ' the hole diameter.
            If (dbl(txtCutoutSpan.Text) <> -1) AndAlso (dbl(txtCutoutSpan.Text) <> 0) AndAlso (dbl(txtCutoutSpan.Text) < dbl(txtHoleDiameter.Text)) Then
                MsgBox("Cutout Span can not be greater than zero and less than Hole Diameter")
                Return False
            End If
            Dim sel As cutoutDetails = CutoutDetail_fromString(cmbClamp.Text)
            ' The code allows a span of up to 2.5 times the diameter for thumb or vee cutouts. For
            ' example, diameter 1 allows a span of up to 2.5.
            If (IsThumbCutout(sel) Or IsVeeCutout(sel)) And dbl(txtCutoutSpan.Text) > dbl(txtHoleDiameter.Text) * 2.5 Then
                MsgBox("Cutout Span can not be exceed 2.25 times Hole Diameter ")
                Return False
            End If
        End If

        If dbl(txtHoleDiameter.Text) < 0.375 OrElse dbl(txtHoleDiameter.Text) > 3 Then
            MsgBox("Hole Diameter can not be less than .375 or greater than 3")
            Return False
        End If
        ' Hole depth may be below the radius only when it is exactly 0.0625.
        If (dbl(txtHoleDepth.Text) < dbl(txtHoleDiameter.Text) / 2 And (dbl(txtHoleDepth.Text) <> 0.0625)) Then
            MsgBox("Hole Depth can not be less than Hole Radius ")
            Return False
        End If

        Return True

    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Valid runs again here. When it fails, nothing is stored, but the form still closes
        ' below.
        If Valid() Then
            If cmbType.Text = "Hinges" Then
                Select Case CutoutDetail_fromString(cmbHinge.Text)
                    Case cutoutDetails.A_HD_SQ_DEEP : A_HD_SQ_DEEP = collectVals()
                    Case cutoutDetails.B_HD_MM : B_HD_MM = collectVals()
                    Case cutoutDetails.C_SD_MM_CRL : C_SD_MM_CRL = collectVals()
                    Case cutoutDetails.D_SD_MM : D_SD_MM = collectVals()
                    Case cutoutDetails.E_SD_PV : E_SD_PV = collectVals()
                    Case cutoutDetails.H_HD_PV : H_HD_PV = collectVals()
                    Case cutoutDetails.K_SD_MM_DEEP : K_SD_MM_DEEP = collectVals()
                    Case cutoutDetails.M_HD_SQ : M_HD_SQ = collectVals()
                    Case cutoutDetails.R_HD_MM_DEEP : R_HD_MM_DEEP = collectVals()

                End Select
            Else
                Select Case CutoutDetail_fromString(cmbClamp.Text)
                    Case cutoutDetails.GTW_U : GTW_U = collectVals()
                    Case cutoutDetails.GTW_V : GTW_V = collectVals()
                    Case cutoutDetails.GTW_O : GTW_O = collectVals()
                    Case cutoutDetails.GTW_2O : GTW_2O = collectVals()
                    Case cutoutDetails.GTW_MM : GTW_MM = collectVals()
                    Case cutoutDetails.GTW_1O : GTW_1O = collectVals()
                    Case cutoutDetails.GTG_135_M : GTG_135_M = collectVals()
                    Case cutoutDetails.GTG_90_M : GTG_90_M = collectVals()
                    Case cutoutDetails.GTG_90_FACE : GTG_90_FACE = collectVals()
                    Case cutoutDetails.GTG_90_RTN : GTG_90_RTN = collectVals()
                    ' The two GTG_180 members store into GTG_180 and GTG_180F, whose names differ
                    ' from the enum names.
                    Case cutoutDetails.GTG_180_Oper : GTG_180 = collectVals()
                    Case cutoutDetails.GTG_180_Fixed : GTG_180F = collectVals()
                    Case cutoutDetails.SLOT : SLOT = collectVals()
                End Select
            End If
        End If
        Me.Close()
    End Sub

    Private Function collectVals() As String

        ' The order must match the index order read by fillDetail.
        Dim s(4) As String
        s(0) = txtHoleDepth.Text
        s(1) = txtHoleDiameter.Text
        s(2) = txtHoleSpan.Text
        s(3) = txtCutoutDepth.Text
        s(4) = txtCutoutSpan.Text

        Return Join(s, ", ")
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closes without writing anything. Edits in the text boxes reach the module fields only
        ' through Save.
        Me.Close()
    End Sub



End Class
