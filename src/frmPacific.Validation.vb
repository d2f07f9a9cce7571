' Checks the shower unit configured on this form against product rules and shows the result to the
' user. The checks read combo boxes, text boxes, check boxes, module-level option fields and the
' door and side panel arrays. Each check adds a line to one of three message buffers: blocking
' errors, warnings, or notices. At the end, one buffer is written to the help box and the price
' label is refreshed from the current bill of materials. The check method changes the form as it
' runs: it recolours dimension boxes and can reset the transom choice. It does not return a value.
Imports System.Data.SqlClient
Imports QE_Creator.mGlobal
Imports QE_Creator.m3dPanel
Imports QE_Creator.mDrawCommon
Imports QE_Creator.cDrawPivotDoor
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class frmPacific
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every check in sequence and appends "! ..." lines to errToDisp, errToWarn or notice. It
    ''' then shows only the most severe non-empty buffer and updates the stock and price labels. The
    ''' checks do not short-circuit, so one call can report many problems at once. Helper functions
    ''' such as TowelBarValidation, GlassCapacityFeedback, validatePanelHeights, SoldAsIs and
    ''' glassOversizedForTruck return text that is appended directly. Each line they return must
    ''' carry its own line break.
    ''' </summary>
    Private Sub liveFeedback()
        Dim errToDisp As String = ""            ' BOM Errors // Prevents user from creating BOM
        Dim errToWarn As String = ""            ' BOM Warnings // Alerts user but does not prevent BOM
        Dim notice As String = "" 'Notices

        ' The colour and glass checks use the non-short-circuit Or. A selected index of -1 and an
        ' empty combo text each count as "nothing chosen".
        If cmbColor.SelectedIndex = -1 Or cmbColor.Text = "" Then                                   '<<<<<<<<<<<<<<<<<<<<<     Select Unit Color
            errToDisp = errToDisp + "! Select Unit Color" + vbNewLine
        End If

        If cmbGlass.SelectedIndex = -1 Or cmbGlass.Text = "" Then                                   '<<<<<<<<<<<<<<<<<<<<<     Select Glass Color
            errToDisp = errToDisp + "! Select Glass Color" + vbNewLine
        End If

        If cmbOptionTop.SelectedIndex = -1 Then                                                     '<<<<<<<<<<<<<<<<<<<<<     Select Top Option
            errToDisp = errToDisp + "! Select Top Option" + vbNewLine
        End If

        If cmbOptionGL.SelectedIndex = -1 Then                                                      '<<<<<<<<<<<<<<<<<<<<<     Select Glass Option
            errToDisp = errToDisp + "! Select Glass Option" + vbNewLine
        End If

        ' The install options are required only when hasPanels() reports side panels. The
        ' non-short-circuit And still evaluates hasPanels() when an option is selected.
        If cmbPanelInstallB.SelectedIndex = -1 And hasPanels() Then                                 '<<<<<<<<<<<<<<<<<<<<<     Select Base Install Option
            errToDisp = errToDisp + "! Select Base Install Option" + vbNewLine
        End If

        If cmbPanelInstallW.SelectedIndex = -1 And hasPanels() Then                                 '<<<<<<<<<<<<<<<<<<<<<     Select Wall Install Option
            errToDisp = errToDisp + "! Select Wall Install Option" + vbNewLine
        End If

        ' A total that differs from LevelOpening() is recorded twice. Here it goes into the
        ' notices with how-to-fix hints, and at 48 it goes into the blocking errors. The notices
        ' are shown only when there are no warnings or errors, so the hints appear only once the
        ' error is gone.
        If Not dbl(txtTotal.Text) = LevelOpening() Then                                             '<<<<<<<<<<<<<<<<<<<<<     Door + Inline not = Opening
            notice = notice + "! Total Opening is NOT equal to Door plus Inline(s)" + vbNewLine
            notice = notice + "   >> Double_Click Total Opening to make it equal to Door + Inline(s)" + vbNewLine
            notice = notice + "   >> Add a Panel OR Edit Panel and Double_Click Panel Width" + vbNewLine
        End If

        If Not dbl(txtTotal.Text) = LevelOpening() Then                                             '<<<<<<<<<<<<<<<<<<<<<     Door + Inline not = Opening
            errToDisp = errToDisp + "! Total Opening is NOT equal to Door plus Inline(s)" + vbNewLine
        End If

        If Not noDoor Then
            ' Selected index 1 of the hinge/pivot combo is the pivot case. Both rules below look
            ' at the first panel on the side away from the handle: RightPanel(0) when the handle
            ' is on the left, LeftPanel(0) otherwise.
            If cmbHingePivot.SelectedIndex = 1 Then                                             '<<<<<<<<<<<<<<<<<<<<<     Pivot DoorHeight = UnitHeight

                'Option one requires to header or soffit
                If dbl(txtDH.Text) <> dbl(txtUH.Text) And
                    ((Not ckHandleLeft.Checked AndAlso LeftPanel(0) IsNot Nothing) OrElse
                        (ckHandleLeft.Checked AndAlso RightPanel(0) IsNot Nothing)) Then
                    ' With that panel present, door height must equal unit height. For example, DH
                    ' 80 and UH 84 with a right panel and a left handle give this error.
                    errToDisp = errToDisp + "! Pivots require Unit Height same as Door Height if to Header or Soffit" + vbNewLine
                End If

                'Option two requires NOT to header or soffit
                If (cmbOptionTop.SelectedIndex = 1 Or cmbOptionTop.SelectedIndex = 2) And
                    ((ckHandleLeft.Checked AndAlso RightPanel(0) IsNot Nothing) OrElse
                     (Not ckHandleLeft.Checked AndAlso LeftPanel(0) IsNot Nothing)) Then
                    ' The same panel presence combined with top option index 1 or 2 is rejected.
                    ' So a pivot with a panel on that side needs a top choice other than those
                    ' two.
                    errToDisp = errToDisp + "! Pivots require Unit to Header, Soffit or Wall" + vbNewLine
                End If
                ' Choosing a pivot forces the transom combo back to index 0 as a side effect of
                ' validation. The next run of this method then passes this check.
                If cmbTransom.SelectedIndex <> 0 Then            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<       Transom not available with Pivots
                    errToDisp = errToDisp + "! Transom option is not available with Pivots"
                    cmbTransom.SelectedIndex = 0
                End If
            End If
        End If

        ' A zero total opening is reported and the box turns red. Any nonzero value turns it black
        ' again, so the colour follows the latest value.
        If dbl(txtTotal.Text) = 0 Then
            errToDisp = errToDisp + "! Enter Dimension for Total Opening" + vbNewLine
            txtTotal.ForeColor = Color.Red
        Else : txtTotal.ForeColor = Color.Black
        End If

        ' When noDoor is set, the door width and height boxes fall to the Else branch and are
        ' painted black whatever they hold.
        If Not noDoor And dbl(txtDW.Text) = 0 Then                                                   '<<<<<<<<<<<<<<<<<<<<<<<    Door Width is not avalible
            errToDisp = errToDisp + "! Door Width Required" + vbNewLine
            txtDW.ForeColor = Color.Red
        Else : txtDW.ForeColor = Color.Black
        End If
        If Not noDoor And dbl(txtDH.Text) = 0 Then                                                   '<<<<<<<<<<<<<<<<<<<<<<<    Door Height is not avalible
            errToDisp = errToDisp + "! Door Height Required" + vbNewLine
            txtDH.ForeColor = Color.Red
        Else : txtDH.ForeColor = Color.Black
        End If
        ' Unit Height is coloured by three checks in a row; the later two keep the red of an empty
        ' one.
        If dbl(txtUH.Text) = 0 Then                                                                 '<<<<<<<<<<<<<<<<<<<<<<<<   Unit Height is not avalible
            errToDisp = errToDisp + "! Unit Height Required" + vbNewLine
            txtUH.ForeColor = Color.Red
        Else : txtUH.ForeColor = Color.Black
        End If

        ' When the unit is shorter than the door, the box turns red. A zero unit height keeps
        ' whatever colour the check at 93 gave it. Example: UH blank and DH 80 adds both "Unit
        ' Height Required" and this message.
        If dbl(txtUH.Text) < dbl(txtDH.Text) Then                                                   '<<<<<<<<<<<<<<<<<<<<<<<<   UnitHeight < DoorHeight
            errToDisp = errToDisp + "! Unit Height cannot be less than Door Height" + vbNewLine
            txtUH.ForeColor = Color.Red
        ElseIf dbl(txtUH.Text) <> 0 Then
            txtUH.ForeColor = Color.Black
        End If

        ' This rule applies only when the top is Header and the two heights differ. Example: UH 85
        ' and DH 84 differ by 1, which is less than 1.5, so it is an error. UH 85.5 and DH 84
        ' pass. Equal heights skip the rule.
        If atTop = PanelStyles.Header And
            dbl(txtUH.Text) <> dbl(txtDH.Text) And
            dbl(txtUH.Text) - dbl(txtDH.Text) < 1.5 Then
            errToDisp = errToDisp + "! When to header and Door height <> Unit height, 1 1/2"" variance is required" + vbNewLine
            txtUH.ForeColor = Color.Red
        ElseIf dbl(txtUH.Text) <> 0 Then
            txtUH.ForeColor = Color.Black
        End If

        ' Any nonzero GlassThick value is treated here as half-inch panels. Bottom install index 1
        ' is then refused.
        If Not glassOnly() And CInt(GlassThick) <> 0 Then
            If cmbPanelInstallB.SelectedIndex = 1 Then                                              '<<<<<<<<<<<<<<<<<<<<<<      No Low Channel with 1/2"
                errToDisp = errToDisp + "! Low Channel Not available for 1/2"" panels" + vbNewLine
            End If
        End If

        If Not glassOnly() And
            Not noDoor And
            Not optCustDoor Then
            ' These seal rules apply only when the door is quoted with hardware, is not custom,
            ' and is not glass-only. The first rule refuses the three listed hinge seal options
            ' for the All_12 or Pnl_12 thickness.
            If (GlassThick = UnitGL.All_12 OrElse GlassThick = UnitGL.Pnl_12) AndAlso
                (optHingeSeal = sealOpt.softLegSeal Or optHingeSeal = sealOpt.removableFin Or optHingeSeal = sealOpt.hardSeal) Then ' 3/8 hinge seal cannot be used for 1/2 glass
                errToDisp = errToDisp + "! 3/8"" Hinge seal cannot be used on 1/2"" Panel" + vbNewLine
            End If
            ' The striker rule refuses the same three seal types, but keyed on the All_12 or
            ' Door_38 thickness values.
            If (GlassThick = UnitGL.All_12 OrElse GlassThick = UnitGL.Door_38) AndAlso
                (optDoorStriker = sealOpt.softLegSeal Or optDoorStriker = sealOpt.removableFin Or optDoorStriker = sealOpt.hardSeal) Then ' 3/8 striker cannot be used for 1/2 glass
                errToDisp = errToDisp + "! 3/8"" Door Strike seal cannot be used on 1/2"" Panel" + vbNewLine
            End If
        End If

        If Not noDoor Then errToDisp += TowelBarValidation(DoorPanel)

        ' The handle-height check needs a positive door height, so an empty door does not also
        ' report a low handle. Example: txtPB 9.5 gives the error, and 10 passes.
        If Not noDoor And Not optCustDoor AndAlso dbl(txtDH.Text) > 0 Then              '<<<<<<<<<<<<<<<<<<<<<<      Handle too low
            If dbl(txtPB.Text) < 10 Then
                errToDisp = errToDisp + "! Handle too low" + vbNewLine
            End If
        End If


        If Not glassOnly() And
                Not noDoor And
                Not optExcludeHinge Then

            ' The four listed hinge models produce a warning on their own, and the colour test is
            ' then skipped. Colour texts containing "PC " also skip the colour test.
            If HngModel = HingeModels.Geneva Or HngModel = HingeModels.Pinnacle Or HngModel = HingeModels.Vienna Or HngModel = HingeModels.Prima Then
                errToWarn = errToWarn + "! Hinge/Pivot available Glass Only or Customer Supplied." + vbNewLine
            ElseIf InStr(cmbColor.Text, "PC ") = 0 Then
                If InStr(hingeColors, cmbColor.Text) = 0 Then             '<<<<<<<<<<<<<<<<<<<<<<      Hinge Color Valid
                    errToWarn = errToWarn + "! Hinge/Pivot Not available in this color" + vbNewLine
                End If
            End If

            ' This test compares the visible combo text exactly. Any change to that item's caption
            ' makes the rule stop firing.
            If cmbHngPivModel.Text = "Maxum / Square" And
                    Not ckAdj.Checked Then
                errToWarn = errToWarn + "! Maxum Hinges available in ADJ only"
            End If
        End If

        If HasGlassNotAvailableInHalfInch() Then                                                   '<<<<<<<<<<<<<<<<<<<<<<<<     No Half Inch with Color
            errToDisp = errToDisp + "! 1/2"" glass Not available in this color" + vbNewLine
        End If

        If Not noDoor And
                Not DoorPanel Is Nothing Then
            ' An error is raised when the door has fewer hinges placed than HngCount requires. The
            ' message suggests moving a hinge that may have been dropped near the top of the rise.
            If DoorPanel.mHinges.Length < HngCount Then '<<<<<<<<<<<<<
                errToDisp = errToDisp + "! The required number of hinges are not present. Hinge position may need to be moved above or below top of the rise" + vbNewLine
            End If
        End If


        ' translateHdColor maps the hardware colour option. This block and the three after it each
        ' compare against a different pHdColor member, so at most one colour block runs per call.
        ' Every message in these blocks goes to the warning buffer, not the blocking errors.
        If Not glassOnly() And
                translateHdColor(optHDColor) = pHdColor.MB Then '<<<<<<<<<<<<<<<<<<<<<<      No MB Options

            ' The panel-related colour limits are checked only when side panels exist. The door
            ' and handle limits below run regardless of panels.
            If hasPanels Then
                If optGTW = GTWOptions.Offset2x2_Wall Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If

                If optCompressClip Then
                    errToWarn = errToWarn + "! Clips w/set screws Not available in this color" + vbNewLine
                End If
                ' Each clamp and hinge counter is tested for a positive count. One warning is
                ' added per kind present, not per piece.
                If countGTG135clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 135 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG90clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 90 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 180 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 180 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG135_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 135 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG90_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 90 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTGADJ_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If

                ' An adjustable hinge setting with any glass-to-glass hinge warns with the same
                ' text as the ADJ count check at 223. Both lines can therefore appear together.
                If hasGTGhinge() AndAlso
                        HngAdj AndAlso
                        Not optExcludeHinge Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<    GTG ADJ Hinge Not available in this color
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If
            End If
            If Not noDoor Then                                                              '<<<<<<<<<<<<<<<<<<<<<<      No MB Options
                ' A zero-valued handle option skips the handle test. In this colour, only the
                ' three listed handle types, or a customer-supplied handle, avoid the warning.
                If CInt(optHandle) <> 0 Then
                    If Not optHandle = DrHandle.Cpull_6 And Not optHandle = DrHandle.Ladder_8 And Not optHandle = DrHandle.Combo_8_20 Then
                        If Not customerSuppliedHandle() Then
                            errToWarn = errToWarn + "! Handle Not available in this color" + vbNewLine
                        End If
                    End If
                End If

                If DrType = DrTypes.Pivot And HngType = HingeTypes.HeavyDutyHinge Then
                    ' A heavy-duty pivot warns unless the model is HingeModels.Roosevelt and the
                    ' top is not one of the two open-top captions. The captions are compared as
                    ' exact strings.
                    If HngModel <> HingeModels.Roosevelt Or optOptionTop = "Open Top - No Header" Or optOptionTop = "Open Top With Sleeve-Over" Then
                        errToWarn = errToWarn + "! Pivots Not available in this color" + vbNewLine
                    End If
                ElseIf DrType = DrTypes.Hinge Then
                    ' This rule applies to hinged doors only. It warns for the Washington model
                    ' with the short back plate when it is not adjustable.
                    If HngModel = HingeModels.Washington And HngBack = HingeBacks.ShortP And Not HngAdj Then
                        errToWarn = errToWarn + "! Washington Short Plate-Matte Black have been discontinued, Try HD!" + vbNewLine
                    End If
                End If


            End If
        End If


        If Not glassOnly() And
               translateHdColor(optHDColor) = pHdColor.PN Then  '<<<<<<<<<<<<<<<<<<<<<<      No PNK Options

            If hasPanels Then
                ' Each of bottom, wall and top is tested separately. A half-inch unit with Hi
                ' channel on all three sides adds three identical lines.
                If atBtm = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If
                If atWall = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If
                If atTop = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If

                ' Low channel in this colour warns for any glass thickness, unlike the Hi channel
                ' rule above.
                If atBtm = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If
                If atWall = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If
                If atTop = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If

                If atBtm = PanelStyles.Clip Then
                    errToWarn = errToWarn + "! No Fab Clips Not available in this color" + vbNewLine
                End If

                If atWall = PanelStyles.Clip Then
                    errToWarn = errToWarn + "! No Fab Clips Not available in this color" + vbNewLine
                End If

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' PNK

                If optGTW = GTWOptions.Offset2x2_Wall Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If

                If optCompressClip Then
                    errToWarn = errToWarn + "! Clips w/set screws Not available in this color" + vbNewLine
                End If

                ' The sleeve-over clip counts are checked only in this colour block.
                If countSO135clips() > 0 Then
                    errToWarn = errToWarn + "! Sleeve Over 135 deg Not available in this color" + vbNewLine
                End If
                If countSOADJclips() > 0 Then
                    errToWarn = errToWarn + "! Sleeve Over ADJ Not available in this color" + vbNewLine
                End If

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' PNK

                If countGTG135clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 135 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG90clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 90 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 180 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180Fclamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 180 deg Fixed Clamps Not available in this color" + vbNewLine
                End If


                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' PNK

                If countGTG180_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 180 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG135_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 135 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG90_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 90 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTGADJ_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If

                If hasGTGhinge() AndAlso
                        HngAdj AndAlso
                        Not optExcludeHinge Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<    GTG ADJ Hinge Not available in this color
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If
            End If

            ' The door dam text is checked outside the hasPanels block, so a door-only unit in
            ' this colour still gets the warning.
            If optDoorDam = "Include Dam" Then                                              '<<<<<<<<<<<<<<<<<<<<<<      No PNK Options
                errToWarn = errToWarn + "! Door Dam Not available in this color" + vbNewLine
            End If

            If Not noDoor Then                                                              '<<<<<<<<<<<<<<<<<<<<<<      No PNK Options
                ' Unlike the block above, this colour accepts no stock handle: any nonzero handle
                ' option warns unless it is customer supplied.
                If CInt(optHandle) <> 0 Then
                    If Not customerSuppliedHandle() Then
                        errToWarn = errToWarn + "! Handle Not available in this color" + vbNewLine
                    End If
                End If
                If DrType = DrTypes.Pivot And HngType = HingeTypes.HeavyDutyHinge Then
                    If HngModel <> HingeModels.Roosevelt Or optOptionTop = "Open Top - No Header" Or optOptionTop = "Open Top With Sleeve-Over" Then
                        errToWarn = errToWarn + "! Pivots Not available in this color" + vbNewLine
                    End If
                ElseIf DrType = DrTypes.Pivot And HngType = HingeTypes.DeluxeHinge Then
                    If HngModel <> HingeModels.Roosevelt Or optOptionTop = "To Header" Then
                        errToWarn = errToWarn + "! Pivots Not available in this color" + vbNewLine
                    End If
                End If


            End If


        End If


        If Not glassOnly() And
               translateHdColor(optHDColor) = pHdColor.BB Then  '<<<<<<<<<<<<<<<<<<<<<<      No BB Options

            ' This notice is added whenever this colour is chosen and the unit is not glass-only,
            ' before any other test in the block.
            notice = notice + "If the CRL Brushed Bronze color is needed, convert to Direct Glass & order as 3rd party hardware" + vbNewLine

            If hasPanels Then
                If atBtm = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If
                If atWall = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If
                If atTop = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If

                If atBtm = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If
                If atWall = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If
                If atTop = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If

                If atBtm = PanelStyles.Clip Then
                    errToWarn = errToWarn + "! No Fab Clips Not available in this color" + vbNewLine
                End If

                If atWall = PanelStyles.Clip Then
                    errToWarn = errToWarn + "! No Fab Clips Not available in this color" + vbNewLine
                End If

                ' BB
                If optGTW = GTWOptions.Offset2x2_Wall Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If

                ' BB
                If optCompressClip Then
                    errToWarn = errToWarn + "! Clips w/set screws Not available in this color" + vbNewLine
                End If


                If countGTG135clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 135 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG90clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 90 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 180 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180Fclamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 180 deg Fixed Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 180 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG135_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 135 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG90_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 90 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTGADJ_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If

                If hasGTGhinge() AndAlso
                        HngAdj AndAlso
                        Not optExcludeHinge Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<    GTG ADJ Hinge Not available in this color
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If
            End If

            If optDoorDam = "Include Dam" Then
                errToWarn = errToWarn + "! Door Dam Not available in this color" + vbNewLine
            End If

            ' In this colour the threshold option adds a warning, on top of the EasyLock rule at
            ' 696.
            If threshold Then
                errToWarn = errToWarn + "! Threshold Not available in this color" + vbNewLine
            End If

            If Not noDoor Then
                If CInt(optHandle) <> 0 Then
                    If Not customerSuppliedHandle() Then
                        errToWarn = errToWarn + "! Handle Not available in this color" + vbNewLine
                    End If
                End If

                If DrType = DrTypes.Pivot And HngType = HingeTypes.HeavyDutyHinge Then
                    If HngModel <> HingeModels.Roosevelt Or optOptionTop = "Open Top - No Header" Or optOptionTop = "Open Top With Sleeve-Over" Then
                        errToWarn = errToWarn + "! Pivots Not available in this color" + vbNewLine
                    End If
                ElseIf DrType = DrTypes.Pivot And HngType = HingeTypes.DeluxeHinge Then
                    If HngModel <> HingeModels.Roosevelt Or optOptionTop = "To Header" Then
                        errToWarn = errToWarn + "! Pivots Not available in this color" + vbNewLine
                    End If
                End If

                ' The nested Ifs all have to pass. A standard hinged door warns only when the
                ' hinge is not heavy duty, not Lincoln, not square faced and not short-plate, and
                ' hinges are not excluded. Any one of those properties avoids the warning.
                If DrType = DrTypes.Hinge Then
                    If Not HngType = HingeTypes.HeavyDutyHinge Then
                        If Not HngModel = HingeModels.Lincoln Then
                            If Not HngFace = HingeFaces.Squared Then
                                If Not HngBack = HingeBacks.ShortP Then
                                    If Not optExcludeHinge Then
                                        errToWarn = errToWarn + "! Hinge not available in this Style, Face, Back-Plate" + vbNewLine
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If


        If Not glassOnly() And
                translateHdColor(optHDColor) = pHdColor.SB Then '<<<<<<<<<<<<<<<<<<<<<<      No SB Options

            If hasPanels Then
                If atBtm = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If
                If atWall = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If
                If atTop = PanelStyles.Hi And CInt(GlassThick) > 0 Then
                    errToWarn = errToWarn + "! Hi Channel Not available in this color for 1/2"" glass" + vbNewLine
                End If

                If atBtm = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If
                If atWall = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If
                If atTop = PanelStyles.Low Then
                    errToWarn = errToWarn + "! Low Channel Not available in this color" + vbNewLine
                End If

                If atBtm = PanelStyles.Clip Then
                    errToWarn = errToWarn + "! No Fab Clips Not available in this color" + vbNewLine
                End If

                If atWall = PanelStyles.Clip Then
                    errToWarn = errToWarn + "! No Fab Clips Not available in this color" + vbNewLine
                End If

                ' SB
                If optGTW = GTWOptions.Offset2x2_Wall Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.Offset2x2_Wall_Btm Then
                    errToWarn = errToWarn + "! Offset GTW Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (2 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If
                If optGTW = GTWOptions.HD_Offset1H_hngSideOnly Then
                    errToWarn = errToWarn + "! Heavy Duty Offset GTW (1 Hole) Not available in this color" + vbNewLine
                End If

                ' SB
                If optCompressClip Then
                    errToWarn = errToWarn + "! Clips w/set screws Not available in this color" + vbNewLine
                End If


                If countGTG135clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 135 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG90clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 90 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180clamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 180 deg Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180Fclamps() > 0 Then
                    errToWarn = errToWarn + "! GTG 180 deg Fixed Clamps Not available in this color" + vbNewLine
                End If

                If countGTG180_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 180 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG135_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 135 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTG90_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG 90 deg Hinge Not available in this color" + vbNewLine
                End If

                If countGTGADJ_hinge() > 0 And Not optExcludeHinge Then
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If

                If hasGTGhinge() AndAlso
                        HngAdj AndAlso
                        Not optExcludeHinge Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<    GTG ADJ Hinge Not available in this color
                    errToWarn = errToWarn + "! GTG ADJ Hinge Not available in this color" + vbNewLine
                End If
            End If

            If optDoorDam = "Include Dam" Then
                errToWarn = errToWarn + "! Door Dam Not available in this color" + vbNewLine
            End If

            If threshold Then
                errToWarn = errToWarn + "! Threshold Not available in this color" + vbNewLine
            End If

            ' In this colour the header top style is also flagged, in addition to the checks
            ' shared with the previous block.
            If atTop = PanelStyles.Header Then
                errToWarn = errToWarn + "! Header Not available in this color" + vbNewLine
            End If

            If Not noDoor Then
                If CInt(optHandle) <> 0 Then
                    If Not customerSuppliedHandle() Then
                        errToWarn = errToWarn + "! Handle Not available in this color" + vbNewLine
                    End If
                End If

                If DrType = DrTypes.Pivot And HngType = HingeTypes.HeavyDutyHinge Then
                    If HngModel <> HingeModels.Roosevelt Or optOptionTop = "Open Top - No Header" Or optOptionTop = "Open Top With Sleeve-Over" Then
                        errToWarn = errToWarn + "! Pivots Not available in this color" + vbNewLine
                    End If
                ElseIf DrType = DrTypes.Pivot And HngType = HingeTypes.DeluxeHinge Then
                    If HngModel <> HingeModels.Roosevelt Or optOptionTop = "To Header" Then
                        errToWarn = errToWarn + "! Pivots Not available in this color" + vbNewLine
                    End If
                End If

                If DrType = DrTypes.Hinge Then
                    If Not HngType = HingeTypes.HeavyDutyHinge Then
                        If Not HngModel = HingeModels.Lincoln Then
                            If Not HngFace = HingeFaces.Squared Then
                                If Not HngBack = HingeBacks.ShortP Then
                                    If Not optExcludeHinge Then
                                        errToWarn = errToWarn + "! Hinge not available in this Style, Face, Back-Plate" + vbNewLine
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' ChanTooLong and headerTooLong are flags set elsewhere when a piece would exceed stock
        ' length. Here they only turn into blocking errors.
        If Not glassOnly() And
                        ChanTooLong Then                              '<<<<<<<<<<<<<<<<<<<<<<<<<   Mat not long enough
            errToDisp = errToDisp + "! U-Channel requirement longer than full length material " + vbNewLine
        End If

        If Not glassOnly() And
                headerTooLong Then                                '<<<<<<<<<<<<<<<<<<<<<<<<<   Mat not long enough
            errToDisp = errToDisp + "! Header requirement longer than full length material " + vbNewLine
        End If
        ' The Z-clip top style is refused with pivots, compared by the "Pivot" option text. It
        ' also needs at least one wall clip positioned at the top.
        If Not glassOnly() And
                atTop = PanelStyles.Zclip Then
            If optHingePivot = "Pivot" Then
                errToDisp = errToDisp + "! Z-clips not for use with Pivots " + vbNewLine
            End If

            If countGTWclipsAtTop() = 0 Then
                errToDisp = errToDisp + "! Manually position at least one Z-clip " + vbNewLine
            End If

        End If

        ' The threshold rules are checked even for glass-only units. Any model other than EasyLock
        ' is an error, and so is combining a threshold with a door dam.
        If threshold Then
            If Not HngModel = HingeModels.EasyLock Then
                errToDisp = errToDisp + "! Threshold option intended for use with Easylock Pivots " + vbNewLine
            End If
        End If

        If optDoorDam = "Include Dam" And threshold Then
            errToDisp = errToDisp + "! Choose Door Dam or Threshold, not both " + vbNewLine
        End If

        ' For top option index 1 or 2 with a glass-to-glass hinge, the inner test passes only when
        ' the wall uses clamps with one of the four heavy-duty offset options and the glass option
        ' is not "3/8 Unit". Everything else is reported: as a blocking error normally, and only
        ' as a notice when the unit is glass-only.
        If Not glassOnly() And
                hasGTGhinge() And (cmbOptionTop.SelectedIndex = 1 Or cmbOptionTop.SelectedIndex = 2) Then
            If hasGTGhinge() And
                    ((atWall <> PanelStyles.Clamp) Or
                         (optGTW <> GTWOptions.HD_Offset2H And optGTW <> GTWOptions.HD_Offset2H_hngSideOnly And
                          optGTW <> GTWOptions.HD_Offset1H And optGTW <> GTWOptions.HD_Offset1H_hngSideOnly) Or
                         cmbOptionGL.Text = "3/8 Unit") Then '"auto" <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<     GTG Hinges require hinging off glass or channel
                errToDisp = errToDisp + "! Hinging off a panel requires the unit to be to Header or to Soffit " + vbNewLine
            End If
        ElseIf glassOnly() AndAlso
            hasGTGhinge() AndAlso (cmbOptionTop.SelectedIndex = 1 Or cmbOptionTop.SelectedIndex = 2) Then
            If hasGTGhinge() And
                    (atWall <> PanelStyles.Clamp Or
                         (optGTW <> GTWOptions.HD_Offset2H And optGTW <> GTWOptions.HD_Offset2H_hngSideOnly And
                          optGTW <> GTWOptions.HD_Offset1H And optGTW <> GTWOptions.HD_Offset1H_hngSideOnly) Or
                         cmbOptionGL.Text = "3/8 Unit") Then '"auto" <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<     GTG Hinges require hinging off glass or channel
                notice = notice + "! Hinging off a panel requires the unit to be to Header or to Soffit " + vbNewLine
            End If
        End If


        ' For jamb mount hinges, a panel on the hinge side is refused: RightPanel(0) when the
        ' handle is on the left, LeftPanel(0) otherwise. This runs even for glass-only units.
        If cmbBackPlate.Text = "Jamb Mount" Then             '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<       Jamb Mount Plates Only accepts Panels one one side

            If ckHandleLeft.Checked Then
                If RightPanel(0) IsNot Nothing Then
                    errToDisp = errToDisp + "! Panels cannot be added to Jamb Mount side" + vbNewLine
                End If
            Else
                If LeftPanel(0) IsNot Nothing Then
                    errToDisp = errToDisp + "! Panels cannot be added to Jamb Mount side" + vbNewLine
                End If
            End If
        End If

        If Not glassOnly() AndAlso
                cmbBackPlate.Text = "Jamb Mount" Then                       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<    Jamb Mount Plates require a door striker plate

            ' The required striker depends on where the door closes. Against a full-height inline
            ' panel, no seal or a soft leg seal is refused. Against a wall, only the half-by-half
            ' or the metal jamb mount striker is accepted.
            If doorStrikesFullHeightInline() Then

                If optDoorStriker = sealOpt.noSeal OrElse
                        optDoorStriker = sealOpt.softLegSeal Then
                    errToDisp = errToDisp + "! Hard Door Striker required with Jamb Mount Hinges" + vbNewLine
                End If

            ElseIf doorStrikesWall() Then

                If optDoorStriker <> sealOpt.halfByHalf AndAlso
                        optDoorStriker <> sealOpt.metal_JMS Then
                    ' 1/2 x 1/2 required

                    errToDisp = errToDisp + "! Hard Door Striker required with Jamb Mount Hinges." + vbNewLine + "  Use 1/2 x 1/2 or Metal Jamb Mount Striker"

                End If

            End If

            ' The metal jamb mount striker is refused anywhere the door does not strike a wall,
            ' including the inline case above.
            If Not doorStrikesWall() AndAlso optDoorStriker = sealOpt.metal_JMS Then
                errToDisp = errToDisp + "! Metal Jamb Mount Striker for use on walls"
            End If
        End If


        ' A trapped panel with no top style needs Hi channel or clamps at the wall. VB gives And
        ' and AndAlso the same precedence and reads them left to right, so all three parts must
        ' hold.
        If trapped AndAlso
                (atWall <> PanelStyles.Hi AndAlso atWall <> PanelStyles.Clamp) And     '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          HI Channel is epexgted for Trapped
                atTop = PanelStyles.none Then
            errToDisp = errToDisp + "! HI Channel or Clamps at wall is expected for Trapped panel option" + vbNewLine
        End If

        ' A trapped panel also rejects any channel or clip style at the top, whatever the wall
        ' uses.
        If trapped AndAlso
                ((atTop = PanelStyles.Low Or
                atTop = PanelStyles.Hi Or
                atTop = PanelStyles.Clip)) Then             '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<     No u-channel at top for Trapped
            errToDisp = errToDisp + "! Trapped panel cannot have u-channel at top" + vbNewLine
        End If

        ' With no door, the width box compares as text, so only the literal "0" matches. Having
        ' panels on both sides in that case is an error.
        If noDoor AndAlso
                txtDW.Text = "0" AndAlso
                LeftPanel(0) IsNot Nothing AndAlso
                RightPanel(0) IsNot Nothing Then
            errToDisp = errToDisp + "! Left & Right panels not allowed in this situation" + vbNewLine
        End If

        ' This counts 180-degree glass-to-glass clamps, and only with the beveled hinge face.
        ' Either condition alone adds nothing.
        If Not glassOnly() And
                countGTG180clamps() > 0 And
                HngFace = HingeFaces.Beveled Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Operable Transom Clamp Not available in Beveled Style
            errToWarn = errToWarn + "! Operable Transom Clamp Not available in Beveled Style" + vbNewLine
        End If

        ' Transom index 1 is the operable transom. It warns when meetsReturnPanel() reports a
        ' return, and separately when the transom panel is taller than 16.
        If Not glassOnly() And
                cmbTransom.SelectedIndex = 1 AndAlso
                meetsReturnPanel() Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Operable Transom Clamp Not available for Returns
            errToWarn = errToWarn + "! Operable Transom Clamp Not available for Returns" + vbNewLine
        End If

        If Not glassOnly() AndAlso
            cmbTransom.SelectedIndex = 1 Then
            If TransPanel IsNot Nothing AndAlso
                TransPanel.pTransH > 16 Then
                errToWarn = errToWarn + "! Operable Transom Panel cannot be over 16 tall" + vbNewLine
            End If
        End If


        If Not glassOnly() And
                hasGTGhinge() AndAlso
                HngFace = HingeFaces.Beveled Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           GTG hinge Not available in Beveled Style
            If Not optExcludeHinge Then
                errToWarn = errToWarn + "! GTG hinge Not available in Beveled Style" + vbNewLine
            End If
        End If


        If Not glassOnly() And
                hasGTGhinge() AndAlso
                HngModel <> HingeModels.Lincoln AndAlso
                HngModel <> HingeModels.Washington Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           GTG hinge Not available in this Model Series
            If Not optExcludeHinge Then
                errToWarn = errToWarn + "! GTG hinge Not available in this Model Series" + vbNewLine
            End If
        End If

        ' A glass-to-glass hinge at a non-standard angle blocks the BOM unless the adjustable
        ' option is on. This is one of the few hinge rules here that is an error rather than a
        ' warning.
        If Not glassOnly() And
                hasGTGhinge() AndAlso
                adjGTG_hinge() AndAlso
                Not HngAdj Then
            If Not optExcludeHinge Then
                errToDisp = errToDisp + "! GTG hinge Not at a standard angle. Select ADJ option" + vbNewLine '<<<<<<<<<<<<<<<<<<<<<       GTG hinge Not at standard angle
            End If
        End If

        If Not glassOnly() And
                countGTG90_hinge() > 0 AndAlso
            HngAdj Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<     90 hinge not available with adjustable option
            If Not optExcludeHinge Then
                errToWarn = errToWarn + "! 90 deg GTG hinge Not available with adjustable option" + vbNewLine
            End If
        End If

        If Not glassOnly() And
                hasGTGClampAdj() Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<       GTG Clamps not at standard angle
            errToWarn = errToWarn + "! GTG Clamp Not at a standard angle. Remove clamp or change angle" + vbNewLine
        End If

        ' Wall no-fab clips are warned against whenever any half-inch panel exists, not only the
        ' panel holding the clip.
        If Not glassOnly() And
                countGTWclips() > 0 AndAlso
            hasHalfInchPanels() Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<  No fab wall clips not available for 1/2 wall
            errToWarn = errToWarn + "! No-Fab clips are not available for 1/2"" glass" + vbNewLine
        End If

        ' The offset clamp families share the same pattern: a matching option, at least one wall
        ' clamp and the beveled face give one warning each.
        If Not glassOnly() And
                (optGTW = GTWOptions.Offset2x2_Wall Or optGTW = GTWOptions.Offset2x2_Wall_Btm) AndAlso
                    countGTWclampsAtWall() > 0 And
                HngFace = HingeFaces.Beveled Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Offset GTW Not available in Beveled Style
            errToWarn = errToWarn + "! Offset GTW clamps Not available in Beveled Style" + vbNewLine
        End If

        If Not glassOnly() And
                optGTW = GTWOptions.HD_Offset2H AndAlso
                countGTWclampsAtWall() > 0 And
                HngFace = HingeFaces.Beveled Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Heavy Duty Offset GTW Not available in Beveled Style
            errToWarn = errToWarn + "! Heavy Duty Offset GTW clamps (2 Hole) not available in Beveled Style" + vbNewLine
        End If

        If Not glassOnly() And
                optGTW = GTWOptions.HD_Offset2H_hngSideOnly AndAlso
                countGTWclampsAtWall() > 0 And
                HngFace = HingeFaces.Beveled Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Heavy Duty Offset GTW Not available in Beveled Style
            errToWarn = errToWarn + "! Heavy Duty Offset GTW clamps (2 Hole) not available in Beveled Style" + vbNewLine
        End If

        If Not glassOnly() And
                optGTW = GTWOptions.HD_Offset1H AndAlso
                countGTWclampsAtWall() > 0 And
                HngFace = HingeFaces.Beveled Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Heavy Duty Offset GTW Not available in Beveled Style
            errToWarn = errToWarn + "! Heavy Duty Offset GTW clamps (1 Hole) not available in Beveled Style" + vbNewLine
        End If

        If Not glassOnly() And
                optGTW = GTWOptions.HD_Offset1H_hngSideOnly AndAlso
                countGTWclampsAtWall() > 0 And
                HngFace = HingeFaces.Beveled Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Heavy Duty Offset GTW Not available in Beveled Style
            errToWarn = errToWarn + "! Heavy Duty Offset GTW clamps (1 Hole) not available in Beveled Style" + vbNewLine
        End If

        ' Zero-valued wall and top styles count as no connection. Panels with neither are a
        ' blocking error.
        If CInt(atWall) = 0 AndAlso
            CInt(atTop) = 0 AndAlso
            hasPanels() Then '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Insufficient panel support
            errToDisp = errToDisp + "! Insufficient panel support. Include a connection method for the wall or top" + vbNewLine
        End If

        ' AndAlso binds tighter than OrElse, so the group reads: (wall 0 and bottom 0) or (sleeve
        ' top and bottom 0) or (top 0 and bottom 0). Example: wall Clamp, top 0, bottom 0 meets
        ' the third pair. That is an error while Override Mounting is visible and unchecked, and
        ' becomes the notice at 918 once it is checked.
        If (CInt(atWall) = 0 AndAlso
            CInt(atBtm) = 0 OrElse
            atTop = PanelStyles.Sleeve AndAlso CInt(atBtm) = 0 OrElse
            CInt(atTop) = 0 AndAlso
            CInt(atBtm) = 0) _
        And hasPanels() _
        And Not ckTwoPoints.Checked AndAlso
            ckTwoPoints.Visible Then                                                   '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Two Mechanical Points Recommended

            errToDisp = errToDisp + "! Insufficient panel support." + vbNewLine + " Include two mechanical points of contact or check ""Override Mounting"" to continue." + vbNewLine
        End If


        If (CInt(atWall) = 0 AndAlso
            CInt(atBtm) = 0 OrElse
            atTop = PanelStyles.Sleeve AndAlso CInt(atBtm) = 0 OrElse
            CInt(atTop) = 0 AndAlso
            CInt(atBtm) = 0) _
        And hasPanels() _
        And ckTwoPoints.Checked AndAlso
            ckTwoPoints.Visible Then                                                   '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Two Mechanical Points Recommended

            notice = notice + "! Two mechanical points of contact are recommended for panel installation." + vbNewLine
        End If


        ' This pairs with 927 in the same way. Unchecked override gives a blocking error, and
        ' checked override turns it into a notice. When the check box is hidden, neither fires.
        If hingesOffInlineWithOnlyOneClampTopAndBottom() _
            And Not ckTwoPoints.Checked AndAlso ckTwoPoints.Visible Then                                                 '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Hinges inline panel with one clamp top and bottom only will cause this inline panel  to pivot
            errToDisp = errToDisp + "! Insufficient panel support." + vbNewLine + " Hinging from panel with only One clamp top & bottom may allow panel to pivot," + vbNewLine + " Check ""Override Mounting"" to continue." + vbNewLine
        End If

        If hingesOffInlineWithOnlyOneClampTopAndBottom() _
            AndAlso ckTwoPoints.Checked AndAlso ckTwoPoints.Visible Then                                                   '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Hinges inline panel with one clamp top and bottom only will cause this inline panel  to pivot

            notice = notice + "! A vertical mounting point is recommended for hinge side panel" + vbNewLine
        End If


        ' With no top style, a glass-to-glass return panel needs some glass-to-glass connection,
        ' otherwise the BOM is blocked.
        If atTop = PanelStyles.None AndAlso
                hasGTGReturn() AndAlso
                Not hasGTGConnection() Then     '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<           Include either one full height panel or panel + Clamp(s) at intersection
            errToDisp = errToDisp + "! Insufficient panel support. Include a connection method for glass-to-glass intersections" + vbNewLine
        End If

        If Not glassOnly() And
                    Not noDoor AndAlso
                    Not optCustDoor AndAlso
                    PivotGTW() AndAlso
                    HngType = HingeTypes.DeluxeHinge AndAlso
                    HngFace = HingeFaces.Squared Then
            errToWarn = errToWarn + "! Glass to wall Standard pivots only available in Beveled" + vbNewLine
        End If


        If Not noDoor AndAlso
            HngModel = HingeModels.EasyLock AndAlso
            Not atTop = PanelStyles.Header Then
            errToDisp = errToDisp + "! EasyLock pivots require a header" + vbNewLine
        End If

        ' Top option indexes above 3 require a to-soffit clamp or clip on the hinge side panel, as
        ' reported by missingHingeSideSoffitClamp().
        If cmbOptionTop.SelectedIndex > 3 AndAlso
            missingHingeSideSoffitClamp() Then
            errToDisp = errToDisp + "! The hinge side panel requires at least one To-Soffit Clamp or Clip" + vbNewLine
        End If


        ' validatePanelHeights gets the raw unit height and the two level label texts, and returns
        ' any height errors to append.
        errToDisp = errToDisp + validatePanelHeights(txtUH.Text, lblLev.Text, lblLevT.Text)

        ' The door hardware limits run only when hinges are not excluded and there is a door.
        ' DrType 0 is the hinged branch, and the door panel is cast to cDrawHingeDoor through
        ' glassLite.panel.
        If optExcludeHinge = False Then
            If Not noDoor Then
                If CInt(DrType) = 0 Then
                    If Not DoorPanel Is Nothing Then
                        If DoorPanel.glassLite IsNot Nothing Then
                            Dim door As cDrawHingeDoor = DoorPanel.glassLite.panel

                            If door IsNot Nothing Then
                                If HngType = HingeTypes.DeluxeHinge Then
                                    ' Standard hinge limits: 80 lb with two hinges, 120 lb with
                                    ' three, and 28 in width. Example: a 78 lb door on two hinges
                                    ' gives only the notice from 988. An 82 lb door gives both
                                    ' this error and that notice.
                                    If door.glassWeight > 80 AndAlso
                                        ck3Hinge.Checked = False Then
                                        errToDisp = errToDisp + "! 80 lb weight limit reached for 2 Standard hinges." + vbNewLine + " Try 3 standard hinges, HD hinges or a smaller door" + vbNewLine '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Standard weight limit reached for 2 hinge
                                    End If

                                    If door.glassWeight > 120 AndAlso
                                    ck3Hinge.Checked Then
                                        errToDisp = errToDisp + "! 120 lb weight limit reached for 3 Standard hinges." + vbNewLine
                                    End If

                                    If door.PanelWidth > 28 Then '  4 Hole Standard
                                        errToDisp = errToDisp + "! 28"" max width limit reached for Standard hardware." + vbNewLine                       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Hinge with 4 hole reached Max width
                                    End If


                                    If door.glassWeight > 75 AndAlso
                                    ck3Hinge.Checked = False Then
                                        notice = notice + "! Nearing 80 lb weight limit for 2 Standard hinges." + vbNewLine + " 3 standard hinges, HD hinges or a smaller door suggested" + vbNewLine '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<            Standard weight limit reached for 2 hinge
                                    End If
                                ElseIf HngType = HingeTypes.HeavyDutyHinge Then
                                    ' Heavy-duty limits: 110 lb with two hinges, 165 lb with
                                    ' three, and 36 in width. The notice at 1008 fires above 35 in
                                    ' or 96 lb with two hinges. For example, a 35.5 in, 90 lb door
                                    ' is noticed but not blocked.
                                    If door.glassWeight > 110 AndAlso
                                        ck3Hinge.Checked = False Then
                                        errToDisp = errToDisp + "! 110 lb weight limit reached for 2 heavy duty hinges." + vbNewLine + " Try 3 hinges or a smaller door" + vbNewLine '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          HD weight limit reached for 2 hinge
                                    End If

                                    If door.glassWeight > 165 AndAlso
                                    ck3Hinge.Checked Then
                                        errToDisp = errToDisp + "! 165 lb weight limit reached for 3 heavy duty hinges." + vbNewLine
                                    End If

                                    If door.PanelWidth > 36 Then
                                        errToDisp = errToDisp + "! 36"" max width limit reached for heavy duty hardware." + vbNewLine                       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          HD Hinge reached Max width
                                    End If


                                    If (door.PanelWidth > 35 Or door.glassWeight > 96) AndAlso
                                    ck3Hinge.Checked = False Then
                                        notice = notice + "! Nearing 36"" width OR 110 lb weight limit for 2 heavy duty hinges." + vbNewLine + " 3 hinges or a smaller door suggested" + vbNewLine '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<            HD weight limit nearing for 2 hinge
                                    End If
                                End If

                                ' The 3 in minimum and the glass capacity check apply to every
                                ' hinged door, whatever the hinge type.
                                If door.PanelWidth < 3 Then
                                    errToDisp = errToDisp + "! 3"" minimum width limit." + vbNewLine                                                                                              '<<<<<<<<<<<<<<<<<<<<<<<<< Hinge door reached min width
                                End If

                                ' GlassCapacityFeedback gets the door's top width, height, colour
                                ' and thickness, and returns any capacity error text.
                                errToDisp = errToDisp + GlassCapacityFeedback(door.topWidth(), door.PanelHeight, door.GlassColor, door.GlassThick)
                            End If
                        End If

                    End If
                ElseIf DrType = DrTypes.Pivot Then
                    If Not DoorPanel Is Nothing Then
                        If DoorPanel.glassLite IsNot Nothing Then
                            ' Pivot doors use their own weight and width limits: standard 100 lb
                            ' and 31 in, heavy duty 120 lb and 36 in. Both have a 4 in minimum and
                            ' no three-hinge variant.
                            Dim door As cDrawPivotDoor = DoorPanel.glassLite.panel

                            If door IsNot Nothing Then
                                If HngType = HingeTypes.DeluxeHinge Then
                                    If door.glassWeight > 100 Then
                                        errToDisp = errToDisp + "! 100 lb weight limit reached for standard pivot hardware." + vbNewLine       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<        Deluxe Pivot max weight reached
                                    End If
                                ElseIf HngType = HingeTypes.HeavyDutyHinge Then
                                    If door.glassWeight > 120 Then
                                        errToDisp = errToDisp + "! 120 lb weight limit reached for heavy duty pivot hardware." + vbNewLine       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<         HD Pivot max weight reached
                                    End If
                                End If

                                If HngType = HingeTypes.DeluxeHinge Then
                                    If door.PanelWidth > 31 Then
                                        errToDisp = errToDisp + "! 31"" max width limit reached for pivot hardware." + vbNewLine                       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Deluxe Pivot max width limit
                                    End If
                                ElseIf HngType = HingeTypes.HeavyDutyHinge Then
                                    If door.PanelWidth > 36 Then
                                        errToDisp = errToDisp + "! 36"" max width limit reached for heavy duty pivot hardware." + vbNewLine                       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          HD Pivot max width limit
                                    End If
                                End If
                                If door.PanelWidth < 4 Then
                                    errToDisp = errToDisp + "! 4"" minimum width limit." + vbNewLine                                                                                              '<<<<<<<<<<<<<<<<<<<<<<<<< Pivot door reached min width
                                End If

                                errToDisp = errToDisp + GlassCapacityFeedback(door.topWidth(), door.PanelHeight, door.GlassColor, door.GlassThick)
                            End If
                        End If

                    End If
                End If
            End If
        End If

        ' Every non-empty left panel with glass is checked for capacity, minimum width and towel
        ' bar. The message number is the 1-based array index, and Frac formats the width.
        For ndx As Integer = 0 To UBound(LeftPanel)
            If LeftPanel(ndx) IsNot Nothing AndAlso LeftPanel(ndx).glassLite IsNot Nothing Then
                With LeftPanel(ndx).glassLite.panel
                    errToDisp = errToDisp + GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                    ' The ElseIf order picks one minimum per panel: 4 in with hinges and clamps, 3
                    ' in with hinges only, 2 in with clamps only, otherwise 1.5 in. Example: a 3.5
                    ' in panel with hinges and clamps gets the 4 in error. The same width with
                    ' hinges only passes.
                    If .mhinges.length > 0 AndAlso
                        .mclamps.Length > 0 AndAlso
                        .PanelWidth < 4 Then '  4 Hole Standard
                        errToDisp = errToDisp + "! 4"" minimum width limit. LeftPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf                       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<          Hinge with 4 hole reached min width

                    ElseIf .mhinges.length > 0 AndAlso
                        .mclamps.Length = 0 AndAlso
                        .PanelWidth < 3 Then
                        errToDisp = errToDisp + "! 3"" minimum width limit. LeftPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf

                    ElseIf .mhinges.length = 0 AndAlso
                        .mclamps.Length > 0 AndAlso
                        .PanelWidth < 2 Then
                        errToDisp = errToDisp + "! 2"" minimum width limit. LeftPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf

                    ElseIf .panelwidth < 1.5 Then
                        errToDisp = errToDisp + "! 1 1/2"" minimum width limit. LeftPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf
                    End If
                End With
                errToDisp = errToDisp + TowelBarValidation(LeftPanel(ndx))
            End If
        Next

        ' Right panels go through the same capacity, width and towel bar rules as the left ones.
        For ndx As Integer = 0 To UBound(RightPanel)
            If RightPanel(ndx) IsNot Nothing AndAlso RightPanel(ndx).glassLite IsNot Nothing Then
                With RightPanel(ndx).glassLite.panel
                    errToDisp = errToDisp + GlassCapacityFeedback(.topwidth, .panelheight, .glasscolor, .glassthick)
                    If .mhinges.length > 0 AndAlso
                        .mclamps.Length > 0 AndAlso
                        .PanelWidth < 4 Then '  4 Hole Standard
                        errToDisp = errToDisp + "! 4"" minimum width limit. RightPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf

                    ElseIf .mhinges.length > 0 AndAlso
                        .mclamps.Length = 0 AndAlso
                        .PanelWidth < 3 Then
                        errToDisp = errToDisp + "! 3"" minimum width limit. RightPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf

                    ElseIf .mhinges.length = 0 AndAlso
                        .mclamps.Length > 0 AndAlso
                        .PanelWidth < 2 Then
                        errToDisp = errToDisp + "! 2"" minimum width limit. RightPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf

                    ElseIf .panelwidth < 1.5 Then
                        errToDisp = errToDisp + "! 1 1/2"" minimum width limit. RightPanel(" & ndx + 1 & ") " & Frac(.panelwidth) & vbCrLf
                    End If
                End With
                errToDisp = errToDisp + TowelBarValidation(RightPanel(ndx))
            End If
        Next

        ' Duplicate clamps are reviewed once all panel errors are in, using the error text
        ' accumulated so far.
        reviewDuplicateClamps(errToDisp)

        ' The three 3/8 seal type strikers are allowed only against a full-height inline panel.
        ' Elsewhere they give an error plus a notice suggesting the half-by-half striker.
        If optDoorStriker = sealOpt.hardSeal Or
            optDoorStriker = sealOpt.removableFin Or
            optDoorStriker = sealOpt.softLegSeal Then
            If doorStrikesFullHeightInline() = False Then
                errToDisp = errToDisp + "! Door Striker: " & sealOpt_toString(optDoorStriker) & " not available for this door strike scenario." & vbNewLine
                notice = notice + "! Door Striker: Try 1/2 by 1/2 striker option" & vbNewLine
            End If
        End If

        If Detent_non_QE_Hinges() Then
            errToDisp = errToDisp + "! Hinge Detent requires a PRINEMEX style hinge to use " & vbCrLf
        End If

        ' PowderCoat() decides from the colour text whether to add the lead time notice.
        If PowderCoat(cmbColor.Text) Then
            notice = notice + "! Powder Coated color option, Extended lead time " & vbCrLf
        End If

        ' For in-house users, PO and builder text are required. Trimming means a box holding only
        ' spaces still counts as empty.
        If inhouse = True Then
            If tPO.Text.Trim = "" Then
                errToDisp = errToDisp + "! PO required" + vbNewLine
            End If


            If tBuilder.Text.Trim = "" Then
                errToDisp = errToDisp + "! Builder & Lot Information required" + vbNewLine
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''' Glass location restrictions
        If (tLoc.Text = "01" Or tLoc.Text = "07") And HasGlassNotAvailableInPO() Then
            ' Each listed group of location codes rejects glasses that the matching helper reports
            ' as unavailable there. The message names the selected glass text.
            errToDisp = errToDisp + String.Format("! {0} only available from NC Tempering.", cmbGlass.Text) + vbNewLine
        End If

        If (tLoc.Text = "03" Or tLoc.Text = "04" Or tLoc.Text = "06") And HasGlassNotAvailableInNC() Then
            errToDisp = errToDisp + String.Format("! {0} only available from PO Tempering.", cmbGlass.Text) + vbNewLine
        End If

        ' These flags and strings come from the BOM build. Any non-empty ComingSoon or SupplyIssue
        ' text is shown as a warning, never as a blocking error.
        If hasMissingPart Then
            errToWarn = errToWarn + "! BOM has missing part" + vbNewLine
        End If

        If ComingSoon <> "" Then
            errToWarn = errToWarn + "! Part cannot be used : " & ComingSoon & vbCrLf
        End If

        If SupplyIssue <> "" Then
            errToWarn = errToWarn + "! Supply Chain Issue : " & SupplyIssue & vbCrLf & "  Check ETA calculator for recommended alternatives" & vbCrLf
        End If

        notice += SoldAsIs()

        notice += glassOversizedForTruck()

        ' Negative BOM quantities are checked last, against the same error buffer.
        checkBomNegatives(errToDisp, unitBOM)
        'TextBox to display errors ******************************************************************************
        txtHelp.Text = ""
        ' The notice writes both the box and its tooltip. Warnings and then errors overwrite only
        ' the box text and colour, so the box shows the most severe buffer while the tooltip can
        ' still hold the notice text.
        ToolTip1.SetToolTip(txtHelp, "")
        If Len(notice) > 0 Then
            txtHelp.ForeColor = Color.Orange
            Dim tmp = "ATTENTION : " & vbNewLine + notice
            txtHelp.Text = tmp
            ToolTip1.SetToolTip(txtHelp, tmp)
        End If

        If Len(errToWarn) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERROR_C : " & vbNewLine + errToWarn
        End If

        If Len(errToDisp) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine + errToDisp
        End If

        lblIsStock.Text = IIf(StockDoor, "Stock Door", "Custom Door")

        ' The price is zeroed when there is no BOM or hasErrors(True) reports errors. Otherwise
        ' the list price is rounded to two places and formatted with "#.00". For example, 1234.567
        ' shows as 1234.57, and a value under 1 shows with no leading zero.
        If unitBOM Is Nothing OrElse hasErrors(True) Then
            lblPrice.Text = 0
        Else
            lblPrice.Text = Math.Round(unitBOM.BomListPrice, 2).ToString("#.00")

        End If


        ' Every branch ends in displayPrice. The in-house branch and the customer-net branch with
        ' an empty multiplier call it without the multiplier box. The other two branches pass
        ' txtMultiplier.
        If inhouse AndAlso
                Not customer Is Nothing AndAlso
                Not unitBOM Is Nothing Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf Not inhouse AndAlso
                    RoleIsCustomerNet() AndAlso
                        Not unitBOM Is Nothing AndAlso txtMultiplier.Text = "" Then
            displayPrice(lblPrice, ToolTip1)
        ElseIf Not inhouse AndAlso
                    RoleIsCustomerNet() AndAlso
                        Not unitBOM Is Nothing AndAlso txtMultiplier.Text <> "" Then
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        Else
            displayPrice(lblPrice, ToolTip1, txtMultiplier)
        End If

    End Sub


End Class
