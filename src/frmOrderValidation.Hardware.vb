' Fills the LvHardware list view with a two-column summary of an order's hardware choices, one
' label/value row per option. LoadLVHardware reads form-level option fields and the late-bound
' ishower model to decide which rows apply, and the small lookup functions below turn stored
' numeric or string codes into display text. Each lookup returns an empty string when nothing
' matches, except hingeFabName, which echoes the unknown code back. ishower must already hold a
' door with a hinge array before the list is loaded, and LLength and RLength decide which GTG
' hinge row is shown.
Partial Public Class frmOrderValidation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared As Object, so door(0), mhinges, mhingelocation and pthick are resolved by late
    ''' binding at run time; a missing member fails only when the line that reads it executes.
    ''' </summary>
    Dim ishower As Object
    ''' <summary>
    ''' Read only by the GTG check: a left-edge first hinge gets a "GTG Hinges" row only when this
    ''' is above zero.
    ''' </summary>
    Dim LLength As Single
    ''' <summary>
    ''' Right-edge counterpart of LLength for the same GTG check.
    ''' </summary>
    Dim RLength As Single

#Region "SHARED METHODS"

    ''' <summary>
    ''' Rows are appended in a fixed order: color, hinge, clamp, plate, GTG/pivot and handle rows
    ''' first, then the bottom/wall/top or Atlantic top option, then the curb. Only the first block
    ''' is gated by the glazing check; the later sections run for every order.
    ''' </summary>
    Private Sub LoadLVHardware()
        ' Orders glazed as "Panel Glass Only", or where glassOnly() is True, skip every hardware
        ' row up to the handle section but still get the bottom, wall, top and curb rows below.
        If optGlazedKD <> "Panel Glass Only" And glassOnly() = False Then
            Dim colorItem As New ListViewItem("Hardware Color")
            With colorItem
                .subItems.add(optHDColor)
            End With
            LvHardware.Items.Add(colorItem)

            ' The base color row is shown only for color codes beginning with "PC", which is the
            ' only case PCBase maps to a non-empty value.
            If _Left(optHDColor, 2) = "PC" Then
                Dim baseItem As New ListViewItem("PC Base Color")
                With baseItem
                    .SubItems.Add(PCBase)
                End With
                LvHardware.Items.Add(baseItem)

            End If

            If Product = "Caribbean" Or Product = "Car-Hybrid" Then
                Dim carItem As New ListViewItem("Caribbean hinge type")
                With carItem
                    .subItems.add(String.Format("{0}", CarDoorOpt))
                End With
                LvHardware.Items.Add(carItem)

            End If

            ' VB's And does not short-circuit, so ishower.door(0).mhinges is evaluated here even
            ' when optCustHinge is True or noDoor is True. The clamp checks read mPacific's bottom
            ' and wall styles, not the form's atBtm and atWall.
            If optCustHinge = False And (hasClampsOnBottom Or hasClampsOnWall) And ((ishower.door(0).mhinges.length > 0) And (noDoor = False)) Then
                Dim ht As String = String.Format("{0}", HngType)
                Dim typeItem As New ListViewItem("Hinge Type")
                Dim modelItem As ListViewItem
                With typeItem
                    .Subitems.add((String.Format("{0}", ht.Replace("Hinge", ""))))
                End With
                modelItem = New ListViewItem("Hinge Model")
                With modelItem
                    .Subitems.add((String.Format("{0}", HngModel)))
                End With
                LvHardware.Items.Add(typeItem)
                LvHardware.Items.Add(modelItem)

            End If


            ' Pacific always gets the style row even without clamps. The label is "Hardware Style"
            ' normally and "Hinge Style" when alternate clamps are selected.
            If hasClampsOnBottom Or hasClampsOnWall() Or Product = "Pacific" Then
                Dim hngName As String = ""
                If optAltClamps = False Then
                    hngName = "Hardware Style"
                Else
                    hngName = "Hinge Style"
                End If
                Dim styleItem As New ListViewItem(hngName)
                With styleItem
                    .subItems.add((String.Format("{0}", HngFace)))
                End With
                LvHardware.Items.Add(styleItem)

            End If

            If optAltClamps = True Then
                Dim clampItem As New ListViewItem("Clamp Style")
                With clampItem
                    ' The clamp row shows the face opposite the hinge face: Squared hinges list
                    ' "Beveled" clamps, and any other face lists "Squared".
                    If HngFace = HingeFaces.Squared Then
                        .subItems.add("Beveled")
                    Else
                        .subItems.add("Squared")
                    End If
                End With
                LvHardware.Items.Add(clampItem)

            End If


            ' Pivot doors get no hinge plate row; the plate code goes through hingeBack, so a code
            ' of 0 shows an empty value.
            If optCustHinge = False And ((ishower.door(0).mhinges.length > 0) And (noDoor = False)) And (optHingePivot <> "Pivot") Then

                Dim plateItem As New ListViewItem("Hinge Plate")
                With plateItem
                    .subItems.add(String.Format("{0}", hingeBack(HngBack)))
                End With
                LvHardware.Items.Add(plateItem)
            End If

            If (ishower.door(0).mhinges.length > 0) And (noDoor = False) Then
                ' Only the first hinge's edge is checked. For example, a hinge on LeftEdge with
                ' LLength 12 and a non-pivot door adds "GTG Hinges: True", while the same hinge
                ' with LLength 0 adds nothing, even if RLength is positive.
                If ishower.door(0).mhinges(0).mhingelocation = PanelEdges.LeftEdge And LLength > 0 And (optHingePivot <> "Pivot") = True Then
                    Dim leftGtgItem As New ListViewItem("GTG Hinges")
                    With leftGtgItem
                        .subItems.add("True")
                    End With
                    LvHardware.Items.Add(leftGtgItem)
                ElseIf ishower.door(0).mhinges(0).mhingelocation = PanelEdges.RightEdge And RLength > 0 And (optHingePivot <> "Pivot") = True Then
                    Dim rightGtgItem As New ListViewItem("GTG Hinges")
                    With rightGtgItem
                        .subItems.add("True")
                    End With
                    LvHardware.Items.Add(rightGtgItem)
                End If
            End If
            ' Independent of the door checks above, so a pivot option adds this row even when
            ' noDoor is True.
            If optHingePivot = "Pivot" Then
                Dim pivotItem As New ListViewItem("Pivot Hinges")
                With pivotItem
                    .subItems.add("True")
                End With
                LvHardware.Items.Add(pivotItem)

            End If


            ' Niagara never gets a handle or towel bar row, and neither does any order whose
            ' handle is DrHandle.NoDoor or that has noDoor set.
            If Product <> "Niagara" Then
                If optHandle <> DrHandle.NoDoor And noDoor = False Then
                    ' Gulf panels at least 0.25 thick list left and right towel bars. Thinner Gulf
                    ' panels fall past every branch, because the last branch excludes Gulf, and so
                    ' they get no handle row. pthick is read even for other products because And
                    ' evaluates both sides.
                    If Product = "Gulf" And ishower.door(0).pthick >= 0.25 Then
                        Dim leftBarItem As New ListViewItem("Towel Bar Left")
                        Dim rightBarItem As ListViewItem
                        With leftBarItem
                            .subItems.add(String.Format("{0}", TbName(GulTBL)))
                        End With
                        rightBarItem = New ListViewItem("Towel Bar Right")
                        With rightBarItem
                            .subItems.add(String.Format("{0}", TbName(GulTBR)))
                        End With
                        LvHardware.Items.Add(leftBarItem)
                        LvHardware.Items.Add(rightBarItem)
                    ElseIf Product = "EuroBypass" Then
                        Dim leftBarItem As New ListViewItem("Towel Bar Left")
                        Dim rightBarItem As ListViewItem
                        With leftBarItem
                            .subItems.add(String.Format("{0}", TbName(euroBTBL)))
                        End With
                        rightBarItem = New ListViewItem("Towel Bar Right")
                        With rightBarItem
                            .subItems.add(String.Format("{0}", TbName(euroBTBR)))
                        End With
                        LvHardware.Items.Add(leftBarItem)
                        LvHardware.Items.Add(rightBarItem)
                    ElseIf Product = "EuroGlide" Then
                        Dim tBarItem As New ListViewItem("Hande/T-Bar")
                        With tBarItem
                            .subItems.add(TbName(euroBTB))
                        End With
                        LvHardware.Items.Add(tBarItem)

                    ElseIf Product <> "Gulf" Then
                        Dim handleItem As New ListViewItem("Handle")
                        With handleItem
                            .subItems.add(String.Format("{0}", handleName(optHandle)))
                        End With
                        LvHardware.Items.Add(handleItem)
                    End If

                End If

            End If

        End If

        ' Gulf, Atlantic, Caribbean and EuroBypass get no bottom, wall or top rows; Atlantic shows
        ' its top option instead.
        If Product <> "Gulf" And Product <> "Atlantic" And Product <> "Caribbean" And Product <> "EuroBypass" Then
            Dim bottomItem As New ListViewItem("At Bottom")
            With bottomItem
                .subItems.add(panelPref(atBtm))
            End With
            LvHardware.Items.Add(bottomItem)
            ' For EuroGlide the wall row appears only when applyFace is True; every other product
            ' in this branch always shows it.
            If applyFace = True Or Product <> "EuroGlide" Then
                Dim wallItem As New ListViewItem("At Wall")
                With wallItem
                    .subItems.add(panelPref(atWall))
                End With
                LvHardware.Items.Add(wallItem)
            End If

            ' A top code of 0 would decode to "None" in panelPref, so the row is omitted entirely
            ' in that case.
            If atTop <> 0 Then
                Dim topItem As New ListViewItem("At Top")
                With topItem
                    .subItems.add(panelPref(atTop))
                End With
                LvHardware.Items.Add(topItem)

            End If
        ElseIf Product = "Atlantic" Then
            Dim topOptItem As New ListViewItem("Top Option")
            With topOptItem
                .subItems.add(atlTopName(AtlTopOpt))
            End With
            LvHardware.Items.Add(topOptItem)

        End If

        ' Atl-Hybrid is not excluded above, so it gets both the bottom and wall rows and this curb
        ' row.
        If Product = "Atlantic" Or Product = "Atl-Hybrid" Or Product = "Caribbean" Then
            Dim curbItem As New ListViewItem("Curb Option")
            With curbItem
                .subItems.add(atlCurbName(AtlCurbOpt))
            End With
            LvHardware.Items.Add(curbItem)

        End If


    End Sub



    ''' <summary>
    ''' Returns "BN" for PCBB and PCSB, "SL" for PCMB, PCWH, PCOWC and PCWV, and "" for any other
    ''' color that translateHdColor yields.
    ''' </summary>
    Private Function PCBase() As String
        Dim hd As m3dPanel.pHdColor
        hd = translateHdColor(optHDColor)
        Select Case hd
            Case m3dPanel.pHdColor.PCBB
                Return "BN"
            Case m3dPanel.pHdColor.PCSB
                Return "BN"
            Case m3dPanel.pHdColor.PCMB
                Return "SL"
            Case m3dPanel.pHdColor.PCWH
                Return "SL"
            Case m3dPanel.pHdColor.PCOWC
                Return "SL"
            Case m3dPanel.pHdColor.PCWV
                Return "SL"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' GTW_U and GTW_U_F both map to "U-Notch F", and GTW_V and GTW_V_I both map to "V-Notch I".
    ''' Any unlisted code, including an empty one, returns "".
    ''' </summary>
    Private Function clampFabName(cutoutCode As String) As String
        If cutoutCode = "GTW_U_F" Or cutoutCode = "GTW_U" Then
            Return "U-Notch F"
        ElseIf cutoutCode = "GTW_U_G" Then
            Return "U-Notch G"
        ElseIf cutoutCode = "GTW_U_Q" Then
            Return "U-Notch Q"
        ElseIf cutoutCode = "GTW_U_N" Then
            Return "U-Notch N"
        ElseIf cutoutCode = "GTW_U_O" Then
            Return "U-Notch O"
        ElseIf cutoutCode = "GTW_U_P" Then
            Return "U-Notch P"
        ElseIf cutoutCode = "GTW_U_L" Then
            Return "U-Notch L"
        ElseIf cutoutCode = "GTW_V_I" Or cutoutCode = "GTW_V" Then
            Return "V-Notch I"
        ElseIf cutoutCode = "GTW_V_J" Then
            Return "V-Notch J"
        ElseIf cutoutCode = "GTW_O" Then
            Return "Glass to Wall - Hole (Offset Back)"
        ElseIf cutoutCode = "GTW_1O" Then
            Return "Glass to Wall - 1 Hole (HD Offset Back)"
        ElseIf cutoutCode = "GTW_2O_HD" Then
            Return "Glass to Wall - 2 Hole (HD Offset Back)"
        ElseIf cutoutCode = "SLOT" Then
            Return "Running Rail Return Panel Slot"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Unlike the other lookups, an unrecognized code is returned unchanged. For example, "Z"
    ''' yields "Z" rather than an empty label.
    ''' </summary>
    Private Function hingeFabName(cutoutCode As String) As String
        If cutoutCode = "A" Then
            Return "A. Heavy Duty Square (Deep)"
        ElseIf cutoutCode = "B" Then
            Return "B. Heavy Duty MM"
        ElseIf cutoutCode = "C" Then
            Return "C. Standard CRL MM"
        ElseIf cutoutCode = "D" Then
            Return "D. Standard MM"
        ElseIf cutoutCode = "M" Then
            Return "M. Heavy Duty Square"
        ElseIf cutoutCode = "K" Then
            Return "K. Standard Deep MM"
        ElseIf cutoutCode = "E" Then
            Return "E. Standard Pivot"
        ElseIf cutoutCode = "H" Then
            Return "H. Heavy Duty Pivot"
        Else
            Return cutoutCode
        End If

    End Function

    ''' <summary>
    ''' Takes a Single but matches only the whole values 0 through 18: 0–5 are 8" pulls, 6–11 are 6"
    ''' pulls, and 12–18 are combos, bars and customer-supplied items. A fractional or out-of-range
    ''' value returns "".
    ''' </summary>
    Private Function handleName(handle As Single) As String
        If handle = 0 Then
            Return "8"" C-Pull"
        ElseIf handle = 1 Then
            Return "8"" Ladder Pull"
        ElseIf handle = 2 Then
            Return "8"" Traditional Pull"
        ElseIf handle = 3 Then
            Return "8"" Square Pull"
        ElseIf handle = 4 Then
            Return "8"" Mitered Pull"
        ElseIf handle = 5 Then
            Return "8"" Arched Pull"

        ElseIf handle = 6 Then
            Return "6"" C-Pull"
        ElseIf handle = 7 Then
            Return "6"" Ladder Pull"
        ElseIf handle = 8 Then
            Return "6"" Traditional Pull"
        ElseIf handle = 9 Then
            Return "6"" Square Pull"
        ElseIf handle = 10 Then
            Return "6"" Mitered Pull"
        ElseIf handle = 11 Then
            Return "6"" Arched Pull"
        ElseIf handle = 12 Then
            Return "8x20"" C-Pull Combo"
        ElseIf handle = 13 Then
            Return "24"" Towel Bar"
        ElseIf handle = 14 Then
            Return "24"" C-Pull"
        ElseIf handle = 15 Then
            Return "Customer supplied Knob"
        ElseIf handle = 16 Then
            Return "Customer supplied Pull"
        ElseIf handle = 17 Then
            Return "Customer supplied Towel Bar"
        ElseIf handle = 18 Then
            Return "Customer Supplied Combo"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Towel bar and handle codes use their own numbering, separate from handleName. Here 10 is
    ''' "8\" C-Pull", whereas handleName gives that label for 0; 22 returns "None", and anything
    ''' without a matching branch returns "".
    ''' </summary>
    Private Function TbName(TB As Single) As String
        If TB = 0 Then
            Return "18"" Towel Bar"
        ElseIf TB = 1 Then
            Return "24"" Towel Bar"
        ElseIf TB = 2 Then
            Return "18"" Towel Bar w/ Knob"
        ElseIf TB = 3 Then
            Return "24"" Towel Bar w/ Knob"
        ElseIf TB = 4 Then
            Return "Single Mount Knob"
        ElseIf TB = 5 Then
            Return "Back to Back Knob"
        ElseIf TB = 6 Then
            Return "Customer supplied Towel Bar"
        ElseIf TB = 7 Then
            Return "Customer Supplied Knob"
        ElseIf TB = 8 Then
            Return "Customer supplied Pull"
        ElseIf TB = 9 Then
            Return "Puck Pull"
        ElseIf TB = 10 Then
            Return "8"" C-Pull"
        ElseIf TB = 11 Then
            Return "8"" Ladder Pull"
        ElseIf TB = 12 Then
            Return "8"" Traditional Pull"
        ElseIf TB = 13 Then
            Return "8"" Square Pull"
        ElseIf TB = 14 Then
            Return "8"" Mitered Pull"
        ElseIf TB = 15 Then
            Return "8"" Arched Pull"
        ElseIf TB = 16 Then
            Return "6"" C-Pull"
        ElseIf TB = 17 Then
            Return "6"" Ladder Pull"
        ElseIf TB = 18 Then
            Return "6"" Traditional pull"
        ElseIf TB = 19 Then
            Return "6"" Square Pull"
        ElseIf TB = 20 Then
            Return "6"" Mitered Pull"
        ElseIf TB = 21 Then
            Return "6"" Arched Pull"
        ElseIf TB = 22 Then
            Return "None"
        ElseIf TB = 22 Then
            Return "8x20"" C-Pull Combo"
        ElseIf TB = 23 Then
            Return "customer supplied combo"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Plate codes start at 1, so 0 and anything above 4 return "".
    ''' </summary>
    Private Function hingeBack(HB As Single) As String
        If HB = 1 Then
            Return "Full Plate"
        ElseIf HB = 2 Then
            Return "Short Plate"
        ElseIf HB = 3 Then
            Return "Offset Plate"
        ElseIf HB = 4 Then
            Return "Jamb Mount"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Shared by the bottom, wall and top rows. 0 maps to "None" and 1–10 map to channel, clip,
    ''' clamp, header and jamb styles; other values return "".
    ''' </summary>
    Private Function panelPref(pnlPref As Single) As String


        If pnlPref = 0 Then
            Return "None"
        ElseIf pnlPref = 1 Then
            Return "Low-Channel"
        ElseIf pnlPref = 2 Then
            Return "Hi-Channel"
        ElseIf pnlPref = 3 Then
            Return "No-Fab Clip"
        ElseIf pnlPref = 4 Then
            Return "Clamps"
        ElseIf pnlPref = 5 Then
            Return "Header"
        ElseIf pnlPref = 6 Then
            Return "Sleeve Over Clip"
        ElseIf pnlPref = 7 Then
            Return "Z-Clip"
        ElseIf pnlPref = 8 Then
            Return "Buttress T-Hold"
        ElseIf pnlPref = 9 Then
            Return "Wall Jamb"
        ElseIf pnlPref = 10 Then
            Return "Tall Channel"
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Atlantic top option codes 0–2; any other value returns "".
    ''' </summary>
    Private Function atlTopName(top As Single) As String
        If top = 0 Then
            Return "Header"
        ElseIf top = 1 Then
            Return "Open top - No Header"
        ElseIf top = 2 Then
            Return "REversible Stand Alone Door"
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Curb codes 0–2 are shared by Atlantic, Atl-Hybrid and Caribbean; any other value returns "".
    ''' </summary>
    Private Function atlCurbName(curb As Single) As String
        If curb = 0 Then
            Return "Full Curb Base"
        ElseIf curb = 1 Then
            Return "Half Moon Door Dam / ADA"
        ElseIf curb = 2 Then
            Return "No Threshold / ADA"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Maps glass option codes 0–2 to thickness labels and returns "" for any other value.
    ''' </summary>
    Private Function EuroGlass(ByVal opt As Single) As String
        If opt = 0 Then
            Return "3/8"" Unit"
        ElseIf opt = 1 Then
            Return "3/8"" Door, 1/2"" Panels"
        ElseIf opt = 2 Then
            Return "1/2"" Unit"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Compares mPacific's bottom style, not the form's atBtm field, against the Clamp panel style.
    ''' </summary>
    Private Function hasClampsOnBottom() As Boolean
        Return mPacific.atBtm = m3dPanel.PanelStyles.Clamp
    End Function
    ''' <summary>
    ''' Compares mPacific's wall style against the Clamp panel style; LoadLVHardware calls it with
    ''' and without parentheses, which VB treats the same way.
    ''' </summary>
    Private Function hasClampsOnWall() As Boolean
        Return mPacific.atWall = m3dPanel.PanelStyles.Clamp
    End Function


#End Region

End Class
