''' <summary>
''' Lets the user pick a door hinge or pivot for the current Pacific shower door. It shows the
''' chosen part's number, size and weight limits, cutout drawing and finish availability, and on
''' save writes the choice back to mPacific and frmPacific. On load it reads the hinge table from
''' mDataSQL.dbHinges and uses the door's hinge side to decide whether glass-to-glass entries
''' replace glass-to-wall ones; setCurrent then selects the combo entries that match the stored
''' settings. Picking a type refills cmbHinge. Picking a hinge or toggling the adjustable or
''' vertical-mount boxes runs clearVars, getHingeInfo, the image and label setters and liveFeedback
''' in that order, all through shared form-level fields. Save refuses to continue while liveFeedback
''' has left an ERRORS block in txtHelp.
''' </summary>
Public Class frmHingeSelection
    ''' <summary>
    ''' Display name of the finish, such as "Silver" or "Matte Black", that setHingeImg and
    ''' liveFeedback compare against. It is set from mPacific.optHDColor in setCurrent or from the
    ''' colorDev dropdown; part numbers ignore it because colorSuffix reads mPacific directly.
    ''' </summary>
    Public col As String = ""
    ''' <summary>
    ''' Parsed pieces of the chosen cmbHinge entry, filled by getHingeInfo from the pipe-separated
    ''' text and reset by clearVars; they are the keys for the hinges table lookup and for the
    ''' mapping to mPacific values in btnSave_Click.
    ''' </summary>
    Dim hingeName As String = ""
    Dim hingeFace As String = ""
    Dim hingePlate As String = ""
    ''' <summary>
    ''' "Standard" or "Heavy Duty", taken from the position of the type combo rather than from the
    ''' hinge text.
    ''' </summary>
    Dim hingeDuty As String = ""
    ''' <summary>
    ''' "Hinge", "Pivot" or "GTG", set from the type combo position; GTG entries sit at positions 0
    ''' and 1, so they receive "Hinge".
    ''' </summary>
    Dim hingeType As String = ""
    ''' <summary>
    ''' False for entries whose first segment is CRL or USH. These carry a brand prefix that shifts
    ''' the other segments by one, hide the finish availability panel, and use name-based photos.
    ''' </summary>
    Dim stockedHinge As Boolean = True
    ''' <summary>
    ''' True when the side the door hinges on has a neighbouring panel; decided once on load, it
    ''' controls which entries both combos offer.
    ''' </summary>
    Dim useGTG As Boolean = False
    Dim weightL As Single = 0 ' weight limitation
    Dim widthL As Single = 0 ' width limitation
    ''' <summary>
    ''' Copied from the neighbouring panel's pAngle; only exactly 135, 0 or 90 yields a GTG entry,
    ''' and 0 is listed as GTG 180.
    ''' </summary>
    Dim gtgAngle As Single = 0  'GTG angle if useGTG is true
    ''' <summary>
    ''' Cutout description and code from table columns 7 and 8; setFabImg draws from the code, not
    ''' the description.
    ''' </summary>
    Dim cutout As String = ""
    Dim cutoutCode As String = ""
    ''' <summary>
    ''' Alternative cutout from columns 9 and 10; a non-empty value enables ckAlt and shows the
    ''' alternative label.
    ''' </summary>
    Dim altCutout As String = ""
    Dim altCutoutCode As String = ""
    ''' <summary>
    ''' Table base part number joined to the finish suffix; the text "ADJ" inside it marks the
    ''' adjustable variant.
    ''' </summary>
    Dim partNum As String = ""
    ''' <summary>
    ''' Result of mDataSQL.dbGetPartinfo for partNum; Nothing, or an empty first element, is treated
    ''' as no part existing in the current finish.
    ''' </summary>
    Dim selectedHinge() As String
    ''' <summary>
    ''' Availability flags for eight finishes, read from table columns 13 to 20 in this order;
    ''' sethingeinfo mirrors each into its checkbox, and clearVars does not reset them.
    ''' </summary>
    Dim SL As Boolean = False
    Dim BN As Boolean = False
    Dim OB As Boolean = False
    Dim PN As Boolean = False
    Dim MB As Boolean = False
    Dim BB As Boolean = False
    Dim SB As Boolean = False
    Dim MG As Boolean = False

    ''' <summary>
    ''' Order matters here: cmbType must hold its four entries before setCurrent sets SelectedIndex.
    ''' setCurrent's index changes fire the type and hinge handlers, so the fields already describe
    ''' the restored selection when the final liveFeedback runs.
    ''' </summary>
    Private Sub HingeSelection_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Loaded before any handler can run, because getHingeInfo and CheckForAdjOpt scan this
        ' table by column index.
        hinges = mDataSQL.dbHinges()   'get hinge information
        ' Determine if GTG should be used

        If (m3dPanel.Shower.Door(0).mHingeLocation = m3dPanel.iLoc.iLeft) AndAlso (m3dPanel.Shower.LeftOfDoor.Length > 0) Then

            ' GTG applies only when the door's hinge side has at least one panel beside it. For
            ' example, a left hinge with one entry in LeftOfDoor qualifies, while a hinge side
            ' with no neighbour falls back to wall-mounted types.
            useGTG = True
        ElseIf (m3dPanel.Shower.Door(0).mHingeLocation = m3dPanel.iLoc.iRight) AndAlso (m3dPanel.Shower.RightOfDoor.Length > 0) Then
            useGTG = True
        End If

        If useGTG Then  'add GTG to available hinge options if conditions are right
            ' The type list always ends up with four entries: two GTG or GTW entries at positions
            ' 0 and 1 and the two pivots at 2 and 3, which is the order of the gtgHingeTypeCmb and
            ' hingetypeCmb enums.
            cmbType.Items.Add("Standard GTG")
            cmbType.Items.Add("Heavy Duty GTG")

            If (m3dPanel.Shower.Door(0).mHingeLocation = m3dPanel.iLoc.iLeft) AndAlso (m3dPanel.Shower.LeftOfDoor.Length > 0) Then  'set angle for hinge selection
                ' Repeats the side test so the angle comes from the same neighbour that enabled
                ' GTG; only the first panel on that side is read.
                gtgAngle = m3dPanel.Shower.LeftOfDoor(0).pAngle
            ElseIf (m3dPanel.Shower.Door(0).mHingeLocation = m3dPanel.iLoc.iRight) AndAlso (m3dPanel.Shower.RightOfDoor.Length > 0) Then
                gtgAngle = m3dPanel.Shower.RightOfDoor(0).pAngle
            End If

            If m3dPanel.Shower.Door.Length > 0 Then ' GTG used with sliding door

            End If
        Else   'otherwise add standard options
            cmbType.Items.Add("Standard GTW")
            cmbType.Items.Add("Heavy Duty GTW")
        End If

        cmbType.Items.Add("Standard Pivot")
        cmbType.Items.Add("Heavy Duty Pivot")
        ' Starts hidden; the hinge handler shows it once a part is found.
        pnlHingeInfo.Visible = False
        setCurrent()
        ' The finish dropdown stays hidden, so col normally keeps the value setCurrent copied from
        ' mPacific.optHDColor.
        colorDev.Visible = False
        ' A final validation pass over the restored selection, so a stored choice that no longer
        ' has a part shows its error before the user changes anything.
        liveFeedback()

    End Sub

    ''' <summary>
    ''' Refills cmbHinge for the chosen type and then selects entry 0, which fires
    ''' cmbHinge_SelectedIndexChanged to parse and look up that entry. Entry text is pipe-separated
    ''' as [brand |] name | face [| plate], and getHingeInfo depends on that layout and on CRL and
    ''' USH being the only brand prefixes.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbType.SelectedIndexChanged
        '==== rotine determins avalible hinge from selected type.
        If cmbType.SelectedIndex > 1 AndAlso cmbType.SelectedIndex < 4 Then
            ' Positions 2 and 3 are pivots, and positions 0 and 1 are hinges, GTG entries
            ' included. For example, index 1 fails the first test and passes index < 3, which
            ' gives "Hinge".
            hingeType = "Pivot"
        ElseIf cmbType.SelectedIndex < 3 Then
            hingeType = "Hinge"
        Else : hingeType = "GTG"
        End If
        cmbHinge.Items.Clear()

        If useGTG Then
            ' Only one GTG entry is offered, chosen by the exact panel angle; for any angle other
            ' than 135, 0 or 90, nothing is added for positions 0 and 1.
            If cmbType.SelectedIndex = clsShared.gtgHingeTypeCmb.stdGTG Then
                If gtgAngle = 135 Then cmbHinge.Items.Add("Washington | Square | GTG 135")
                If gtgAngle = 0 Then cmbHinge.Items.Add("Washington | Square | GTG 180")
                If gtgAngle = 90 Then cmbHinge.Items.Add("Washington | Square | GTG 90")

            ElseIf cmbType.SelectedIndex = clsShared.gtgHingeTypeCmb.HDGTG Then
                If gtgAngle = 135 Then cmbHinge.Items.Add("Lincoln | Square | GTG 135")
                If gtgAngle = 0 Then cmbHinge.Items.Add("Lincoln | Square | GTG 180")
                If gtgAngle = 90 Then cmbHinge.Items.Add("Lincoln | Square | GTG 90")
            End If
        Else
            Select Case cmbType.SelectedIndex
                ' Standard GTW list. Its order matches the stdGTW enum that setCurrent uses to
                ' reselect a stored hinge, so entries added here must stay in step with that enum.
                Case clsShared.gtgHingeTypeCmb.stdGTG  '0

                    cmbHinge.Items.Add("Washington | Square | Full Plate")
                    cmbHinge.Items.Add("Washington | Square | Short Plate")
                    cmbHinge.Items.Add("Washington | Square | Offset Plate")
                    cmbHinge.Items.Add("Washington | Square | H Back")
                    cmbHinge.Items.Add("Washington | Beveled | H Back")
                    cmbHinge.Items.Add("Washington | Beveled | Offset Plate")

                    ' CRL entries carry a brand prefix, so getHingeInfo skips their first segment
                    ' and marks them as not stocked.
                    cmbHinge.Items.Add("CRL | Geneva | Square | Full Plate")
                    cmbHinge.Items.Add("CRL | Pinnacle | Beveled | H Back")

                ' Heavy-duty GTW list; its order matches the HDGTW enum.
                Case clsShared.gtgHingeTypeCmb.HDGTG  '1

                    cmbHinge.Items.Add("Lincoln | Square | Full Plate")
                    cmbHinge.Items.Add("Lincoln | Square | Short Plate")
                    cmbHinge.Items.Add("Lincoln | Square | Offset Plate")
                    cmbHinge.Items.Add("Lincoln | Square | Jamb Mount")
                    cmbHinge.Items.Add("Lincoln | Beveled | H Back")

                    ' Brand-prefixed like CRL; the hinge handler always switches the adjustable
                    ' box on for USH.
                    cmbHinge.Items.Add("USH | Maxum | Square | Short Plate")

                    cmbHinge.Items.Add("CRL | Vienna | Square | Full Plate")
            End Select
        End If
        ' Pivots are added in a separate Select so they appear under both the GTG and GTW layouts,
        ' since positions 2 and 3 are pivots either way.
        Select Case cmbType.SelectedIndex
            Case clsShared.gtgHingeTypeCmb.StdPivot  '2
                ' Open tops get GTW-mounted pivots whose third segment "GTW" becomes the plate.
                ' RVBV is position 0 in both the open-top and the header list, which lets
                ' setCurrent use one value for either.
                If pacificOpenTop() Then
                    cmbHinge.Items.Add("Roosevelt | Beveled | GTW")
                Else
                    cmbHinge.Items.Add("Roosevelt | Beveled")
                    cmbHinge.Items.Add("EasyLock | Beveled")
                    cmbHinge.Items.Add("CRL | Prima | Beveled")
                End If

            Case clsShared.gtgHingeTypeCmb.HDPivot  '3
                If pacificOpenTop() Then
                    cmbHinge.Items.Add("Roosevelt | Square | GTW")
                    cmbHinge.Items.Add("Roosevelt | Beveled | GTW")
                    ' Signature is added only when mDataSQL.Programmer() returns True, which is
                    ' why setCurrent checks the item count before selecting it.
                    If mDataSQL.Programmer() Then cmbHinge.Items.Add("Signature | NoFab")
                Else
                    ' No plate segment here, so hingePlate stays empty and getHingeInfo accepts
                    ' any back value from the table.
                    cmbHinge.Items.Add("Roosevelt | Square")
                    cmbHinge.Items.Add("Roosevelt | Beveled")
                End If

        End Select
        ' Selecting the first entry hands control to the hinge handler, which does the lookup,
        ' display and validation.
        cmbHinge.SelectedIndex = 0
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Closes without touching mPacific or frmPacific, so btnHingeSelection.Tag is left as it
        ' was.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the parsed selection into mPacific and frmPacific only after the help box shows no
    ''' errors and the user confirms. Every value comes from the fields left by the last
    ''' getHingeInfo run, so what is saved is what the panel showed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        'set hinge info
        If (hasErrors()) Then
            Exit Sub
        End If
        ' Cancel in the confirmation leaves every setting as it was.
        If MsgBox("Are you sure you sure you want to change hinge to:" + vbNewLine + vbNewLine + cmbType.Text + vbNewLine + cmbHinge.Text, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        ' A type other than "Hinge" or "Pivot" leaves DrType unchanged.
        If hingeType = "Hinge" Then
            mPacific.DrType = mPacific.DrTypes.Hinge
        ElseIf hingeType = "Pivot" Then
            mPacific.DrType = mPacific.DrTypes.Pivot
        End If
        ' Anything not exactly "Standard", including an empty duty, is stored as heavy duty.
        If hingeDuty = "Standard" Then mPacific.HngType = mShowerUnit.HingeTypes.DeluxeHinge _
        Else mPacific.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge
        ' A name not listed below leaves HngModel unchanged.
        If hingeName = "Washington" Then
            mPacific.HngModel = mShowerUnit.HingeModels.Washington
        ElseIf hingeName = "Lincoln" Then
            mPacific.HngModel = mShowerUnit.HingeModels.Lincoln
        ElseIf hingeName = "Geneva" Then
            mPacific.HngModel = mShowerUnit.HingeModels.Geneva
        ElseIf hingeName = "Pinnacle" Then
            mPacific.HngModel = mShowerUnit.HingeModels.Pinnacle
        ElseIf hingeName = "Vienna" Then
            mPacific.HngModel = mShowerUnit.HingeModels.Vienna
        ElseIf hingeName = "Maxum" Then
            mPacific.HngModel = mShowerUnit.HingeModels.Maxum
        ElseIf hingeName = "Roosevelt" Then 'roosefelt pivot with square face ruins door locking when used with HG
            mPacific.HngModel = mShowerUnit.HingeModels.Roosevelt
        ElseIf hingeName = "Prima" Then
            mPacific.HngModel = mShowerUnit.HingeModels.Prima
        ElseIf hingeName = "EasyLock" Then
            mPacific.HngModel = mShowerUnit.HingeModels.EasyLock
        ElseIf hingeName = "Signature" Then 'NoFab pivot with staniless steel hardware
            ' Signature overrides the door type and duty assigned above, so this branch must stay
            ' after those two assignments.
            mPacific.DrType = mPacific.DrTypes.NoFabPivot
            mPacific.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge
            mPacific.HngModel = mShowerUnit.HingeModels.signature
        End If

        ' H Back is stored as Full_P; setCurrent tells a standard Washington square H Back apart
        ' from a full plate only through HngAdj. Plates such as GTG135, GTW, GTWV or an empty
        ' plate leave HngBack unchanged.
        If hingePlate = "Full Plate" OrElse hingePlate = "H Back" Then 'need to verify H back is a full plate
            mPacific.HngBack = mShowerUnit.HingeBacks.Full_P
        ElseIf hingePlate = "Short Plate" Then
            mPacific.HngBack = mShowerUnit.HingeBacks.ShortP
        ElseIf hingePlate = "Offset Plate" Then
            mPacific.HngBack = mShowerUnit.HingeBacks.Offset
        ElseIf hingePlate = "Jamb Mount" Then
            mPacific.HngBack = mShowerUnit.HingeBacks.JambMt
        End If

        ' Only "Square" stores a squared face; "Beveled", "NoFab" and an empty face are all stored
        ' as beveled.
        If hingeFace = "Square" Then
            mPacific.HngFace = mShowerUnit.HingeFaces.Squared
        Else : mPacific.HngFace = mShowerUnit.HingeFaces.Beveled
        End If
        'adjustable option
        mPacific.HngAdj = ckAdj.Checked

        'alternate cutout
        frmPacific.hingeSelectionAlt = ckAlt.Checked

        'vertical GTW mount
        If ckVertGTW.Checked Then
            ' Copies the vertical-mount choice onto frmPacific's checkbox of the same name.
            frmPacific.ckVertGTW.Checked = True
        Else
            frmPacific.ckVertGTW.Checked = False
        End If

        ' Leaves the string "True" on frmPacific's hinge button as a marker that this dialog saved
        ' a selection.
        frmPacific.btnHingeSelection.Tag = "True"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by the hinge combo and both checkboxes, so any change recomputes everything: clear,
    ''' parse and look up, then draw and validate. Setting ckAdj or ckVertGTW in here raises their
    ''' CheckedChanged and re-enters this handler. The nested run redoes the lookup with the new box
    ''' state, and the outer run's later image and label steps use the fields the nested run left.
    ''' </summary>
    Private Sub cmbHinge_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHinge.SelectedIndexChanged, ckVertGTW.CheckedChanged, ckAdj.CheckedChanged
        ' Reset first so values from the previous selection cannot carry into a lookup that finds
        ' no row.
        clearVars()

        ' Only a new hinge choice clears the adjustable box; toggling a box keeps the user's
        ' choice. sender is late-bound here, which needs Option Strict off.
        If sender.Name = "cmbHinge" Then ckAdj.Checked = False

        ' The vertical mount is offered only for standard pivots on open tops. Elsewhere it is
        ' unchecked before being hidden, so getHingeInfo never turns the plate into GTWV for other
        ' types.
        If cmbType.SelectedIndex = clsShared.hingetypeCmb.StdPivot AndAlso pacificOpenTop() Then
            ckVertGTW.Visible = True
        Else
            ckVertGTW.Checked = False
            ckVertGTW.Visible = False
        End If

        ' Must run before CheckForAdjOpt, which matches on the fields this call fills.
        getHingeInfo()
        ' if there is an adjustable option, allow user to select it
        If CheckForAdjOpt() Then
            ' Shown when the table has an adj row for this exact type, duty, name, face and back,
            ' and ticked straight away if the part just found already carries ADJ.
            ckAdj.Visible = True
            If partNum.Contains("ADJ") Then
                ckAdj.Checked = True
            End If
        Else
            ckAdj.Checked = False
            ckAdj.Visible = False
        End If

        ' USH hinges are always switched to adjustable; the Checked test avoids a redundant
        ' re-entry when the box is already ticked.
        If _Left(cmbHinge.Text, 3) = "USH" AndAlso Not ckAdj.Checked Then ckAdj.Checked = True

        ' Heavy-duty H Back is forced adjustable too, for example Lincoln | Beveled | H Back from
        ' the heavy-duty list.
        If hingeDuty = "Heavy Duty" AndAlso hingePlate = "H Back" Then ckAdj.Checked = True


        ' The photo, cutout drawing and labels refresh after the adjustable rules, so they reflect
        ' the final box state.
        setHingeImg()
        setFabImg()
        sethingeinfo()
        ' A stocked or USH hinge with no part data hides the details and shows placeholders. A CRL
        ' hinge without part data keeps its panel, and liveFeedback gives a warning for it instead
        ' of an error.
        If (selectedHinge Is Nothing OrElse selectedHinge(0) Is Nothing) AndAlso (stockedHinge OrElse _Left(cmbHinge.Text, 3) = "USH") Then
            pnlHingeInfo.Visible = False
            pnlColorAvailability.Visible = False
            hingePic.Image = My.Resources.No_Img_available
            fabPic.Image = My.Resources.No_Img_available
        Else
            pnlHingeInfo.Visible = True
            ' The finish panel applies only to stocked hinges.
            If stockedHinge Then pnlColorAvailability.Visible = True
        End If
        ' Runs last so the help box, and therefore hasErrors, matches the final state.
        liveFeedback()
    End Sub
    ''' <summary>
    ''' Resets every parsed field and the lookup result. useGTG, gtgAngle, col and the SL..MG flags
    ''' are left alone; getHingeInfo overwrites the flags only when it reaches a row.
    ''' </summary>
    Private Sub clearVars()
        hingeName = ""
        hingeFace = ""
        hingePlate = ""
        hingeDuty = ""
        hingeType = ""
        ' Back to True, the same value getHingeInfo assigns for entries without a brand prefix.
        stockedHinge = True
        weightL = 0 ' weight limitation
        widthL = 0 ' width limitation
        cutout = ""
        cutoutCode = ""
        altCutout = ""
        altCutoutCode = ""
        partNum = ""
        ' Nothing here is read as a missing part by the hinge handler and liveFeedback.
        selectedHinge = Nothing
    End Sub
    ''' <summary>
    ''' Parses the hinge entry text into name, face and plate and derives type and duty from the
    ''' type combo position. It then scans the hinges table for the first row that matches and, for
    ''' stocked hinges, exists in the current finish, and copies that row's limits, cutouts and
    ''' finish flags into the fields.
    ''' </summary>
    Private Sub getHingeInfo()
        ' Same position rule as the type handler, repeated so hingeType is set even when only a
        ' checkbox changed.
        If cmbType.SelectedIndex > 1 AndAlso cmbType.SelectedIndex < 4 Then
            hingeType = "Pivot"
        ElseIf cmbType.SelectedIndex < 3 Then
            hingeType = "Hinge"
        Else
            hingeType = "GTG"
        End If
        ' Standard for the first and third type entries (standard GTW or GTG, and standard pivot);
        ' the second and fourth entries are heavy duty.
        If cmbType.SelectedIndex = clsShared.hingetypeCmb.StdPivot OrElse cmbType.SelectedIndex = clsShared.hingetypeCmb.StdGTW OrElse cmbType.SelectedIndex = clsShared.gtgHingeTypeCmb.stdGTG Then
            hingeDuty = "Standard"
        Else : hingeDuty = "Heavy Duty"
        End If

        ' For example, "CRL | Geneva | Square | Full Plate" splits into four pieces that keep
        ' their spaces (trimmed below), and "Washington | Square | GTG 135" splits into three.
        Dim aryHinge() As String = Split(cmbHinge.Text, "|")

        ' A brand prefix marks a catalog item that is not stocked, and the remaining segment
        ' positions shift by one.
        If aryHinge(0).Trim = "CRL" OrElse aryHinge(0).Trim = "USH" Then
            stockedHinge = False
        Else
            stockedHinge = True
        End If
        ' Stocked entries read 0 as name, 1 as face and 2 as plate; non-stocked entries read 1, 2
        ' and 3. Extra segments are ignored, and a missing one keeps its cleared empty value, as
        ' with Roosevelt | Beveled, which has no plate.
        For i = 0 To UBound(aryHinge)
            If Not stockedHinge And i = 0 Then
                Continue For
            End If
            If stockedHinge And i = 0 OrElse Not stockedHinge And i = 1 Then
                hingeName = aryHinge(i).Trim
            ElseIf stockedHinge And i = 1 OrElse Not stockedHinge And i = 2 Then
                hingeFace = aryHinge(i).Trim
            ElseIf stockedHinge And i = 2 OrElse Not stockedHinge And i = 3 Then
                hingePlate = aryHinge(i).Trim
                ' "GTG 135" becomes "GTG135" to match the table's back column and the keys
                ' setHingeImg tests.
                If hingePlate.Contains("GTG") Then hingePlate = hingePlate.Replace(" ", "")
            Else
            End If
        Next
        ' The vertical mount overrides any parsed plate; for example, Roosevelt | Beveled | GTW
        ' gives GTWV.
        If ckVertGTW.Checked Then hingePlate = "GTWV"  'vertical GTW mount used for pivots (EasyLocks)

        ' Columns as read here: 0 base part, 1 name, 3 duty, 4 face, 5 back, 6 adj marker, 7 and 8
        ' cutout and code, 9 and 10 alternative cutout and code, 11 weight, 12 width, 13 to 20
        ' finish flags. Column 2, the type, is compared only in CheckForAdjOpt.
        For i = 0 To UBound(hinges)
            ' if in same type:duty:name:face:back
            If hinges(i, 3) = hingeDuty Then
                If hinges(i, 1) = hingeName Then
                    If hinges(i, 4) = hingeFace Then
                        ' An empty parsed plate matches any back, so for plate-less entries the
                        ' first row that qualifies wins.
                        If hingePlate = "" OrElse hingePlate = hinges(i, 5) Then
                            ' With the adjustable box ticked, rows not marked adj are skipped.
                            If ckAdj.Checked AndAlso hinges(i, 6) <> "adj" Then
                                Continue For
                            End If
                            ' For example, base ABC in Brushed Nickel gives ABC-BN. A base ending
                            ' in a dash would give ABC--BN, which the next step collapses to
                            ' ABC-BN, and an empty suffix leaves a trailing dash.
                            partNum = String.Format("{0}-{1}", hinges(i, 0), colorSuffix(""))
                            If partNum.Contains("--") Then
                                partNum = partNum.Replace("--", "-")
                            End If

                            ' For stocked hinges, a missing first element means the finish is not
                            ' made, so the scan moves on to the next matching row. Non-stocked
                            ' hinges keep the row even without part data.
                            selectedHinge = mDataSQL.dbGetPartinfo(partNum)
                            If stockedHinge AndAlso selectedHinge(0) Is Nothing Then
                                Continue For 'if no part number available for color, continue the loop
                            End If
                            'display hinge stats
                            weightL = hinges(i, 11)
                            ' Weight and width come from table text and convert implicitly to
                            ' Single.
                            widthL = hinges(i, 12)
                            cutout = hinges(i, 7)
                            cutoutCode = hinges(i, 8)
                            ' alt cutout check
                            If hinges(i, 9) <> "" Then
                                ' An alternative cutout on the row enables the checkbox so
                                ' setFabImg and save can use it.
                                altCutout = hinges(i, 9)
                                altCutoutCode = hinges(i, 10)
                                ckAlt.Enabled = True
                            Else
                                ' Unchecking before disabling raises ckAlt_CheckedChanged, which
                                ' redraws the cutout from the main code.
                                ckAlt.Checked = False
                                ckAlt.Enabled = False
                            End If
                            ' Each finish flag is true only when its table cell is the text X.
                            SL = coloravailability(hinges(i, 13))
                            BN = coloravailability(hinges(i, 14))
                            OB = coloravailability(hinges(i, 15))
                            PN = coloravailability(hinges(i, 16))
                            MB = coloravailability(hinges(i, 17))
                            BB = coloravailability(hinges(i, 18))
                            SB = coloravailability(hinges(i, 19))
                            MG = coloravailability(hinges(i, 20))

                            ' Without the adjustable box, an ADJ part gives way to a later plain
                            ' row. The fields already hold this row's values, so they remain if no
                            ' later row qualifies.
                            If Not ckAdj.Checked AndAlso partNum.Contains("ADJ") Then
                                Continue For
                            End If
                            ' The first full match ends the scan, so later duplicate rows are
                            ' never read.
                            Exit For
                        Else : Continue For
                        End If
                    Else : Continue For
                    End If
                Else : Continue For
                End If
            Else : Continue For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the looked-up values into the labels and finish checkboxes. When no row was found,
    ''' the fields hold their cleared values, so the labels show a blank part and zero limits.
    ''' </summary>
    Private Sub sethingeinfo()
        lblHingePart.Text = String.Format("Hinge Part - {0}", partNum)
        lblMaxWidth.Text = String.Format("Max Width - {0}", widthL)
        ' The table weight is halved for the per-hinge label; for example, 90 shows as 45 lbs.
        lblMaxWeight.Text = String.Format("Max Weight(Per Hinge) - {0} lbs.", weightL / 2)
        ' A cutout code of "." means none and is shown as N/A.
        If cutoutCode <> "." Then
            lblCutoutInfo.Text = String.Format("Cutout Code: {0}", cutoutCode)
        Else
            lblCutoutInfo.Text = "Cutout Code: N/A"
        End If
        ' The alternative cutout label and its checkbox appear only when the row found has an
        ' alternative.
        If altCutout <> "" Then
            lblAltInfo.Visible = True
            ckAlt.Visible = True
            lblAltInfo.Text = String.Format("Alternative Cutout Code: {0}", altCutoutCode)
        Else
            lblAltInfo.Visible = False
            ckAlt.Visible = False
        End If
        ' Each finish checkbox mirrors its flag; non-stocked hinges hide the whole panel.
        If stockedHinge Then
            pnlColorAvailability.Visible = True
            If SL Then
                ckSL.Checked = True
            Else : ckSL.Checked = False
            End If
            If BN Then
                ckBN.Checked = True
            Else : ckBN.Checked = False
            End If
            If OB Then
                ckOB.Checked = True
            Else : ckOB.Checked = False
            End If
            If PN Then
                ckPN.Checked = True
            Else : ckPN.Checked = False
            End If
            If MB Then
                ckMB.Checked = True
            Else : ckMB.Checked = False
            End If
            If BB Then
                ckBB.Checked = True
            Else : ckBB.Checked = False
            End If
            If SB Then
                ckSB.Checked = True
            Else : ckSB.Checked = False
            End If
            If MG Then
                ckMG.Checked = True
            Else : ckMG.Checked = False
            End If
        Else
            pnlColorAvailability.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Only the text X counts as available; blank or any other cell text does not.
    ''' </summary>
    Private Function coloravailability(dbResult As String) As Boolean
        If dbResult = "X" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True when some row matches the current type, duty, name, face and exact back and is marked
    ''' adj. Unlike getHingeInfo, an empty hingePlate here matches only rows whose back is also
    ''' empty, and the type column is compared. It therefore depends on getHingeInfo having set
    ''' every field first.
    ''' </summary>
    Private Function CheckForAdjOpt() As Boolean
        For i = 0 To UBound(hinges)
            If hinges(i, 2) = hingeType AndAlso hinges(i, 3) = hingeDuty Then
                If hinges(i, 1) = hingeName And hinges(i, 4) = hingeFace And hinges(i, 5) = hingePlate Then
                    If hinges(i, 6) = "adj" Then
                        Return True
                    End If
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Picks a product photo from resources, by finish, type, face and plate for stocked hinges or
    ''' by finish and name for brand catalog hinges. It starts from the no-image placeholder, so any
    ''' combination without a branch keeps the placeholder.
    ''' </summary>
    Private Sub setHingeImg()
        hingePic.Image = My.Resources.No_Img_available

        If stockedHinge Then

            If col = "Silver" Then
                ' GTG entries arrive with hingeType "Hinge", so their GTG135, GTG180 and GTG90
                ' plates are handled in this branch.
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                            hingePic.Image = My.Resources.SL_Square_Full_Plate
                        ElseIf hingePlate = "Short Plate" Then
                            hingePic.Image = My.Resources.SL_Square_Short_Plate
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.SL_Square_Offset_Plate
                        ElseIf hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.SL_Square_H_Back
                        ElseIf hingePlate = "Jamb Mount" Then
                            hingePic.Image = My.Resources.SL_Square_Jamb_Mount
                        ElseIf hingePlate = "GTG135" Then
                            hingePic.Image = My.Resources.SL_Square_135_GTG
                        ElseIf hingePlate = "GTG180" Then
                            hingePic.Image = My.Resources.SL_Square_180_GTG
                        ElseIf hingePlate = "GTG90" Then
                            hingePic.Image = My.Resources.SL_Square_90_GTG
                        End If
                    ElseIf hingeFace = "Beveled" Then
                        If hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.SL_Beveled_H_Back
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.SL_Beveled_Offset_Plate
                        End If
                    End If

                ElseIf hingeType = "Pivot" Then

                    ' Pivots first choose a photo by face; a GTW or GTWV plate below then replaces
                    ' that choice.
                    If hingeFace = "Beveled" Then
                        If hingeName = "EasyLock" Then
                            hingePic.Image = My.Resources.SL_EasyLock_Pivot
                        Else
                            hingePic.Image = My.Resources.SL_Beveled_Pivot
                        End If
                    ElseIf hingeFace = "Square" Then
                        hingePic.Image = My.Resources.SL_Square_Pivot
                    End If
                    ' GTW comes from the open-top pivot entries, and GTWV only from the
                    ' vertical-mount box.
                    If hingePlate = "GTW" Then
                        If hingeFace = "Beveled" Then
                            hingePic.Image = My.Resources.SL_Beveled_GTW_Pivot
                        Else
                            hingePic.Image = My.Resources.SL_Square_GTW_Pivot
                        End If
                    ElseIf hingePlate = "GTWV" Then  'vertical mount
                        hingePic.Image = My.Resources.SL_Beveled_GTW_Pivot_Vertical

                    End If
                End If
            ElseIf col = "Brushed Nickel" Then
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                            hingePic.Image = My.Resources.BN_Square__Full_Plate
                        ElseIf hingePlate = "Short Plate" Then
                            hingePic.Image = My.Resources.BN_Square_Short_Plate
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.BN_Square_Offset_Plate
                        ElseIf hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.BN_Square_H_Back
                        ElseIf hingePlate = "Jamb Mount" Then
                            hingePic.Image = My.Resources.BN_Square_Jamb_Mount
                        ElseIf hingePlate = "GTG135" Then
                            hingePic.Image = My.Resources.BN_Square_GTG_135
                        ElseIf hingePlate = "GTG180" Then
                            hingePic.Image = My.Resources.BN_Square_GTG_180
                        ElseIf hingePlate = "GTG90" Then
                            hingePic.Image = My.Resources.BN_Square_GTG_90
                        End If
                    ElseIf hingeFace = "Beveled" Then
                        If hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.BN_Beveled_H_Back
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.BN_Beveled_Offset_Plate
                        End If
                    End If
                ElseIf hingeType = "Pivot" Then
                    If hingeFace = "Beveled" Then
                        If hingeName = "EasyLock" Then
                            hingePic.Image = My.Resources.BN_EasyLock_Pivot
                        Else
                            hingePic.Image = My.Resources.BN_Beveled_Pivot
                        End If
                    ElseIf hingeFace = "Square" Then
                        hingePic.Image = My.Resources.BN_Square_Pivot
                    End If
                    If hingePlate = "GTW" Then
                        If hingeFace = "Beveled" Then
                            hingePic.Image = My.Resources.BN_Beveled_GTW_Pivot
                        Else
                            hingePic.Image = My.Resources.BN_Square_GTW_Pivot
                        End If
                    ElseIf hingePlate = "GTWV" Then  'vertical mount
                        hingePic.Image = My.Resources.BN_Beveled_GTW_Vertical_Pivot

                    End If
                End If
            ElseIf col = "Matte Black" Then
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                            hingePic.Image = My.Resources.MB_Square_Full_Plate
                        ElseIf hingePlate = "Short Plate" Then
                            hingePic.Image = My.Resources.MB_Square_Short_Plate
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.MB_Square_Offset_Plate
                        ElseIf hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.MB_Square_H_Back
                        ElseIf hingePlate = "Jamb Mount" Then
                            hingePic.Image = My.Resources.MB_Square_Jamb_Mount
                        ElseIf hingePlate = "GTG135" Then
                        ElseIf hingePlate = "GTG180" Then
                            hingePic.Image = My.Resources.OB_Square_GTG_180
                        ElseIf hingePlate = "GTG90" Then
                        End If
                    ElseIf hingeFace = "Beveled" Then
                        If hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.MB_Beveled_H_Back
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.MB_Beveled_Offset_Plate
                        End If
                    End If
                ElseIf hingeType = "Pivot" Then
                    If hingeFace = "Beveled" Then
                        If hingeName = "EasyLock" Then
                        Else
                            hingePic.Image = My.Resources.MB_Prima
                        End If
                    ElseIf hingeFace = "Square" Then
                        hingePic.Image = My.Resources.MB_Square_Pivot
                    End If
                    If hingePlate = "GTW" Then
                        If hingeFace = "Beveled" Then
                            hingePic.Image = My.Resources.MB_Beveled_GTW_Pivot
                        Else
                        End If
                    ElseIf hingePlate = "GTWV" Then  'vertical mount
                        hingePic.Image = My.Resources.MB_Beveled_GTW_Vertical_Pivot

                    End If
                End If
            ElseIf col = "Oil Rubbed Bronze" Then
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                            hingePic.Image = My.Resources.OB_Square_Full_Plate
                        ElseIf hingePlate = "Short Plate" Then
                            hingePic.Image = My.Resources.OB_Square_Short_Plate
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.OB_Square_Offset_Plate
                        ElseIf hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.OB_Square_H_Back
                        ElseIf hingePlate = "Jamb Mount" Then
                            hingePic.Image = My.Resources.Square_Jamb_Mount
                        ElseIf hingePlate = "GTG135" Then
                            hingePic.Image = My.Resources.OB_Square_GTG_135
                        ElseIf hingePlate = "GTG180" Then
                            hingePic.Image = My.Resources.OB_Square_GTG_180
                        ElseIf hingePlate = "GTG90" Then
                            hingePic.Image = My.Resources.OB_Square_GTG_90
                        End If
                    ElseIf hingeFace = "Beveled" Then
                        If hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.OB_Beveled_H_Back
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.OB_Beveled_Offset_Back
                        End If
                    End If
                ElseIf hingeType = "Pivot" Then
                    If hingeFace = "Beveled" Then
                        If hingeName = "EasyLock" Then
                            hingePic.Image = My.Resources.OB_EasyLock_Pivot
                        Else
                            hingePic.Image = My.Resources.OB_Beveled_Pivot
                        End If
                    ElseIf hingeFace = "Square" Then
                        hingePic.Image = My.Resources.OB_Square_Pivot
                    End If
                    If hingePlate = "GTW" Then
                        If hingeFace = "Beveled" Then
                            hingePic.Image = My.Resources.OB_Beveled_GTW_Pivot
                        Else
                            hingePic.Image = My.Resources.OB_Square_GTW_Pivot
                        End If
                    ElseIf hingePlate = "GTWV" Then  'vertical mount
                        hingePic.Image = My.Resources.MB_Beveled_GTW_Vertical_Pivot

                    End If
                End If
            ElseIf col = "Brushed Bronze" Then
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                            hingePic.Image = My.Resources.BB_Square_Full_Plate
                        ElseIf hingePlate = "Short Plate" Then
                            hingePic.Image = My.Resources.BB_Square_Short_Plate
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.BB_Square_Offset_Plate
                        ElseIf hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.Square_H_Back
                        ElseIf hingePlate = "Jamb Mount" Then
                        ElseIf hingePlate = "GTG135" Then
                        ElseIf hingePlate = "GTG180" Then
                        ElseIf hingePlate = "GTG90" Then
                        End If
                    ElseIf hingeFace = "Beveled" Then
                        If hingePlate = "H Back" Then
                        ElseIf hingePlate = "Offset Plate" Then
                        End If
                    End If
                ElseIf hingeType = "Pivot" Then
                    If hingeFace = "Beveled" Then
                        If hingeName = "EasyLock" Then
                        Else
                            hingePic.Image = My.Resources.BB_Beveled_Pivot_Hinge
                        End If
                    ElseIf hingeFace = "Square" Then
                        hingePic.Image = My.Resources.BB_Square_Pivot_Hinge
                    End If
                    If hingePlate = "GTW" Then
                        If hingeFace = "Beveled" Then
                            hingePic.Image = My.Resources.BB_Beveled_GTW_Pivot
                        Else
                        End If
                    ElseIf hingePlate = "GTWV" Then  'vertical mount
                        hingePic.Image = My.Resources.Beveled_GTW_Vertical_Pivot

                    End If
                End If
            ElseIf col = "Polished Nickel" Then
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                        ElseIf hingePlate = "Short Plate" Then
                            hingePic.Image = My.Resources.PN_Square_Short_Plate
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.PN_Square_Offset_Plate
                        ElseIf hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.PN_Square_H_Back
                        ElseIf hingePlate = "Jamb Mount" Then
                        ElseIf hingePlate = "GTG135" Then
                        ElseIf hingePlate = "GTG180" Then
                        End If
                    ElseIf hingeFace = "Beveled" Then
                        If hingePlate = "H Back" Then
                        ElseIf hingePlate = "Offset Plate" Then
                        End If
                    End If
                ElseIf hingeType = "Pivot" Then
                    If hingeFace = "Beveled" Then
                        If hingeName = "EasyLock" Then
                        Else
                            hingePic.Image = My.Resources.PN_Beveled_Pivot
                        End If
                    ElseIf hingeFace = "Square" Then
                    End If
                    If hingePlate = "GTW" Then
                        If hingeFace = "Beveled" Then
                            hingePic.Image = My.Resources.PN_Beveled_GTW_Pivot
                        Else
                        End If
                    ElseIf hingePlate = "GTWV" Then  'vertical mount
                        hingePic.Image = My.Resources.Beveled_GTW_Vertical_Pivot

                    End If
                End If
            ElseIf col = "Satin Brass" Then
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                            hingePic.Image = My.Resources.SB_Square_Full_Plate
                        ElseIf hingePlate = "Short Plate" Then
                            hingePic.Image = My.Resources.SB_Square_Short_Plate
                        ElseIf hingePlate = "Offset Plate" Then
                            hingePic.Image = My.Resources.SB_Square_Offset_Plate
                        ElseIf hingePlate = "H Back" Then
                            hingePic.Image = My.Resources.SB_Square_H_Back
                        ElseIf hingePlate = "Jamb Mount" Then
                        ElseIf hingePlate = "GTG135" Then
                        ElseIf hingePlate = "GTG180" Then
                        ElseIf hingePlate = "GTG90" Then
                        End If
                    ElseIf hingeFace = "Beveled" Then
                        If hingePlate = "H Back" Then
                        ElseIf hingePlate = "Offset Plate" Then
                        End If
                    End If
                ElseIf hingeType = "Pivot" Then
                    If hingeFace = "Beveled" Then
                        If hingeName = "EasyLock" Then
                        Else
                            hingePic.Image = My.Resources.SB_Beveled_Pivot
                        End If
                    ElseIf hingeFace = "Square" Then
                        hingePic.Image = My.Resources.SB_Square_Pivot
                    End If
                    If hingePlate = "GTW" Then
                        If hingeFace = "Beveled" Then
                            hingePic.Image = My.Resources.SB_Beveled_GTW_Pivot
                        Else
                        End If
                    ElseIf hingePlate = "GTWV" Then  'vertical mount
                        hingePic.Image = My.Resources.Beveled_GTW_Vertical_Pivot

                    End If
                End If
            ElseIf col = "Modern Gold" Then
                ' This finish has a branch only for the square full-plate hinge; other selections
                ' keep the placeholder.
                If hingeType = "Hinge" Then
                    If hingeFace = "Square" Then
                        If hingePlate = "Full Plate" Then
                            hingePic.Image = My.Resources.MG_Square_Full_Plate
                        End If
                    End If

                End If

            End If

        Else


            ' Catalog hinges are keyed by name alone; face and plate do not change their photo.
            If col = "Silver" Then
                If hingeName = "Geneva" Then
                    hingePic.Image = My.Resources.SL_Geneva
                ElseIf hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.SL_Vienna
                ElseIf hingeName = "Prima" Then
                    hingePic.Image = My.Resources.SL_Prima
                ElseIf hingeName = "Maxum" Then
                    hingePic.Image = My.Resources.SL_Maxum
                ElseIf hingeName = "Pinnacle" Then
                    hingePic.Image = My.Resources.SL_Pinnacle
                End If
            ElseIf col = "Brushed Nickel" Then
                If hingeName = "Geneva" Then
                    hingePic.Image = My.Resources.BN_Geneva
                ElseIf hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.BN_Vienna
                ElseIf hingeName = "Prima" Then
                    hingePic.Image = My.Resources.BN_Prima
                ElseIf hingeName = "Maxum" Then
                    hingePic.Image = My.Resources.BN_Maxum
                ElseIf hingeName = "Pinnacle" Then
                    hingePic.Image = My.Resources.BN_Pinnacle
                End If
            ElseIf col = "Oil Rubbed Bronze" Then
                If hingeName = "Geneva" Then
                    hingePic.Image = My.Resources.OB_Geneva
                ElseIf hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.OB_Vienna
                ElseIf hingeName = "Prima" Then
                    hingePic.Image = My.Resources.OB_Prima
                ElseIf hingeName = "Maxum" Then
                    hingePic.Image = My.Resources.OB_Maxum
                ElseIf hingeName = "Pinnacle" Then
                    hingePic.Image = My.Resources.OB_Pinnacle
                End If
            ElseIf col = "Matte Black" Then
                If hingeName = "Geneva" Then
                    hingePic.Image = My.Resources.MB_Geneva
                ElseIf hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.MB_Vienna
                ElseIf hingeName = "Prima" Then
                    hingePic.Image = My.Resources.MB_Prima
                ElseIf hingeName = "Maxum" Then
                    hingePic.Image = My.Resources.MB_Maxum
                ElseIf hingeName = "Pinnacle" Then
                    hingePic.Image = My.Resources.MB_Pinnacle
                End If
            ElseIf col = "Polished Nickel" Then
                If hingeName = "Geneva" Then
                    hingePic.Image = My.Resources.PN_Geneva
                ElseIf hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.PN_Vienna
                ElseIf hingeName = "Prima" Then
                    hingePic.Image = My.Resources.PN_Prima
                ElseIf hingeName = "Maxum" Then
                    hingePic.Image = My.Resources.PN_Maxum
                ElseIf hingeName = "Pinnacle" Then
                    hingePic.Image = My.Resources.PN_Pinnacle
                End If
            ElseIf col = "Brushed Bronze" Then
                If hingeName = "Geneva" Then
                    hingePic.Image = My.Resources.BB_Geneva
                ElseIf hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.BB_Vienna
                ElseIf hingeName = "Prima" Then
                    hingePic.Image = My.Resources.BB_Prima
                ElseIf hingeName = "Pinnacle" Then
                    hingePic.Image = My.Resources.BB_Pinnacle
                End If
            ElseIf col = "Satin Brass" Then
                If hingeName = "Geneva" Then
                    hingePic.Image = My.Resources.SB_Geneva
                ElseIf hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.SB_Vienna
                ElseIf hingeName = "Prima" Then
                    hingePic.Image = My.Resources.SB_Prima
                ElseIf hingeName = "Pinnacle" Then
                    hingePic.Image = My.Resources.SB_Pinnacle
                End If
            ElseIf col = "Modern Gold" Then
                If hingeName = "Vienna" Then
                    hingePic.Image = My.Resources.MG_Vienna
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Draws the glass cutout for the main code, or for the alternative code when ckAlt is ticked.
    ''' The code becomes a description string, mShowerUnit parses it into cutout details and returns
    ''' a height string, and mDrawCommon.FabCutout renders that. The local cutout variable hides the
    ''' field of the same name.
    ''' </summary>
    Private Sub setFabImg()
        Dim cutout As String = ""
        If ckAlt.Checked Then
            cutout = cutoutStringFromCode(altCutoutCode)
        Else
            cutout = cutoutStringFromCode(cutoutCode)
        End If
        Dim cutoutDtl As mShowerUnit.cutoutDetails = mShowerUnit.CutoutDetail_fromString(cutout)
        Dim height As String = mShowerUnit.getCutoutDetails(cutoutDtl)
        fabPic.Image = mDrawCommon.FabCutout(height, True)


    End Sub
    ''' <summary>
    ''' Maps a one-letter cutout code to the description that mShowerUnit.CutoutDetail_fromString
    ''' parses. A code not listed, such as "." or an empty code, falls through the Select, and the
    ''' function returns Nothing.
    ''' </summary>
    Private Function cutoutStringFromCode(code As String) As String
        Select Case code
            Case "A"
                Return "A - Heavy Duty Square Deep"
            Case "B"
                Return "B - Heavy Duty MM"
            Case "C"
                Return "C - Standard MM CRL"
            Case "D"
                Return "D - Standard MM"
            Case "E"
                Return "E - Standard Pivot"
            Case "H"
                Return "H - Heavy Duty Pivot"
            Case "K"
                Return "K - Standard MM Deep"
            Case "M"
                Return "M - Heavy Duty Square"
            Case "R"
                Return "R - Heavy Duty MM Deep"
        End Select
    End Function
    ''' <summary>
    ''' Rebuilds the help box from the current fields, with warnings in orange and errors in red.
    ''' Errors replace the text and hide the info panels and images. hasErrors looks for the word
    ''' ERRORS in this text, so this method must run after every change that can affect validity.
    ''' </summary>
    Private Sub liveFeedback()
        Dim sErr As String = ""
        Dim sWrn As String = ""

        ' CRL hinges get a warning rather than the missing-part error, since they may have no part
        ' data.
        If _Left(cmbHinge.Text, 3) = "CRL" Then
            sWrn &= "! Hinge/Pivot available Glass Only or Customer Supplied." + vbNewLine
        ElseIf selectedHinge Is Nothing OrElse selectedHinge(0) = Nothing Then
            sErr &= "! Hinge Part Missing" + vbNewLine
        End If
        ' Beveled H Back is not available in Polished Nickel or Satin Brass.
        If hingeFace = "Beveled" AndAlso hingePlate = "H Back" Then
            If col = "Polished Nickel" OrElse col = "Satin Brass" Then
                sErr &= "! Hinge not Available in this color" + vbNewLine
            End If
        End If
        ' In Modern Gold, Geneva, Pinnacle and Prima are rejected.
        If col = "Modern Gold" Then
            If hingeName = "Geneva" OrElse hingeName = "Pinnacle" OrElse hingeName = "Prima" Then
                sErr &= "! Hinge not Available in this color" + vbNewLine
            End If
        End If
        ' Only a top option of exactly "To Header" counts as having a header for EasyLock.
        If hingeName = "EasyLock" And mPacific.optOptionTop <> "To Header" Then
            sWrn &= "! EasyLock pivots require a header" + vbNewLine
        End If
        'update user
        txtHelp.Text = ""
        ' Cleared each pass so a tooltip from an earlier selection does not stay.
        ToolTip1.SetToolTip(txtHelp, "")

        ' Warnings alone leave the selection saveable, because hasErrors ignores them.
        If Len(sWrn) > 0 Then
            txtHelp.ForeColor = Color.Orange
            Dim sHelp As String = "ATTENTION : " & vbNewLine & sWrn
            txtHelp.Text = sHelp
            ToolTip1.SetToolTip(txtHelp, sHelp)

        End If
        ' Errors overwrite any warning text and colour in the box, but the tooltip still holds the
        ' warnings set just above.
        If Len(sErr) > 0 Then
            txtHelp.ForeColor = Color.Red
            txtHelp.Text = "ERRORS : " & vbNewLine & sErr
            pnlHingeInfo.Visible = False
            pnlColorAvailability.Visible = False
            hingePic.Image = My.Resources.No_Img_available
            fabPic.Image = My.Resources.No_Img_available
        End If
    End Sub

    ''' <summary>
    ''' True for the Pacific tops with no header ("Open Top - No Header", "Open Top With Sleeve-Over").
    ''' </summary>
    Private Function pacificOpenTop() As Boolean
        ' A prefix test, so any top option whose text begins with "Open Top" qualifies; callers
        ' use it to choose the GTW pivot lists and to offer the vertical mount.
        Return mPacific.optOptionTop.StartsWith("Open Top")
    End Function
    ''' <summary>
    ''' Reads back the marker liveFeedback writes; when it is present, shows a blocking message and
    ''' returns True.
    ''' </summary>
    Private Function hasErrors(Optional silent As Boolean = False) As Boolean
        If txtHelp.Text.Contains("ERRORS") Then
            MsgBox("Check the help box for identified issues", vbCritical + vbOKOnly, "Correct Errors")
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub ckAlt_CheckedChanged(sender As Object, e As EventArgs) Handles ckAlt.CheckedChanged
        ' Redraws only the cutout drawing; the part number and labels do not depend on the
        ' alternative choice, and save reads ckAlt directly.
        setFabImg()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles colorDev.SelectedIndexChanged
        ' Updates the photo and validation for the chosen finish without a new lookup, so the part
        ' number and availability still follow mPacific.optHDColor.
        col = colorDev.Text
        setHingeImg()
        liveFeedback()
    End Sub

    ''' <summary>
    ''' Selects the type and hinge entries that match the stored mPacific door type, duty, model,
    ''' face and back. Each SelectedIndex assignment fires its handler: the type assignment refills
    ''' cmbHinge and selects entry 0, and the hinge assignment triggers a fresh lookup. The type
    ''' must therefore always be set before the hinge.
    ''' </summary>
    Private Sub setCurrent()
        ' The finish used for photos and validation starts as the stored hardware colour.
        col = mPacific.optHDColor
        hingePic.Image = My.Resources.No_Img_available
        fabPic.Image = My.Resources.No_Img_available

        ' Any door type other than a hinge door, including the NoFab pivot, goes to the pivot
        ' branch.
        If (mPacific.DrType = mPacific.DrTypes.Hinge) Then 'only 2 option for hinges.
            If (mPacific.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge) Then

                ' With GTG only the type is set, because the single GTG entry at position 0 is
                ' already selected by the type handler.
                If (Not useGTG) Then
                    cmbType.SelectedIndex = clsShared.hingetypeCmb.HDGTW
                    If (mPacific.HngModel = mShowerUnit.HingeModels.Lincoln) Then
                        If (mPacific.HngFace = mShowerUnit.HingeFaces.Squared) Then
                            If (mPacific.HngBack = mShowerUnit.HingeBacks.Full_P) Then
                                cmbHinge.SelectedIndex = clsShared.HDGTW.LCSQFP
                            ElseIf (mPacific.HngBack = mShowerUnit.HingeBacks.ShortP) Then
                                cmbHinge.SelectedIndex = clsShared.HDGTW.LCSQSP
                            ElseIf (mPacific.HngBack = mShowerUnit.HingeBacks.Offset) Then
                                cmbHinge.SelectedIndex = clsShared.HDGTW.LCSQOP
                            ElseIf (mPacific.HngBack = mShowerUnit.HingeBacks.JambMt) Then
                                cmbHinge.SelectedIndex = clsShared.HDGTW.LCSQJM
                            End If
                        Else 'beveled
                            ' Heavy-duty beveled Lincoln is listed only as H Back, which save
                            ' stores as Full_P.
                            If (mPacific.HngBack = mShowerUnit.HingeBacks.Full_P) Then 'deluxe lincoln only have H backs?
                                cmbHinge.SelectedIndex = clsShared.HDGTW.LCBVHB
                            End If
                        End If

                    ElseIf (mPacific.HngModel = mShowerUnit.HingeModels.Maxum) Then
                        cmbHinge.SelectedIndex = clsShared.HDGTW.Maxum

                    ElseIf (mPacific.HngModel = mShowerUnit.HingeModels.Vienna) Then
                        cmbHinge.SelectedIndex = clsShared.HDGTW.Vienna
                    End If
                Else
                    cmbType.SelectedIndex = clsShared.gtgHingeTypeCmb.HDGTG
                End If
            ElseIf (mPacific.HngType = mShowerUnit.HingeTypes.DeluxeHinge) Then
                If (Not useGTG) Then
                    cmbType.SelectedIndex = clsShared.hingetypeCmb.StdGTW
                    If (mPacific.HngModel = mShowerUnit.HingeModels.Washington) Then
                        If (mPacific.HngFace = mShowerUnit.HingeFaces.Squared) Then
                            If (mPacific.HngBack = mShowerUnit.HingeBacks.Full_P) Then
                                ' Full_P with the adjustable flag reads back as the H Back entry;
                                ' without the flag it reads back as the full plate.
                                If (mPacific.HngAdj) Then
                                    cmbHinge.SelectedIndex = clsShared.stdGTW.WASQHB
                                Else
                                    cmbHinge.SelectedIndex = clsShared.stdGTW.WASQFP
                                End If
                            ElseIf (mPacific.HngBack = mShowerUnit.HingeBacks.ShortP) Then
                                cmbHinge.SelectedIndex = clsShared.stdGTW.WASQSP
                            ElseIf (mPacific.HngBack = mShowerUnit.HingeBacks.Offset) Then
                                cmbHinge.SelectedIndex = clsShared.stdGTW.WASQOP
                            End If
                        Else
                            ' A beveled Washington with Full_P reads back as H Back, and any other
                            ' back as the offset plate.
                            If (mPacific.HngBack = mShowerUnit.HingeBacks.Full_P) Then
                                cmbHinge.SelectedIndex = clsShared.stdGTW.WABVHB
                            Else
                                cmbHinge.SelectedIndex = clsShared.stdGTW.WABVOP
                            End If
                        End If
                    ElseIf (mPacific.HngModel = mShowerUnit.HingeModels.Geneva) Then
                        cmbHinge.SelectedIndex = clsShared.stdGTW.Geneva
                    ElseIf (mPacific.HngModel = mShowerUnit.HingeModels.Pinnacle) Then
                        cmbHinge.SelectedIndex = clsShared.stdGTW.Pinnacle
                    End If
                Else
                    cmbType.SelectedIndex = clsShared.gtgHingeTypeCmb.stdGTG
                End If
            End If
        Else
            ' Heavy-duty NoFab Signature doors arrive here too, since save stores Signature as
            ' heavy duty.
            If (mPacific.HngType = mShowerUnit.HingeTypes.HeavyDutyHinge) Then
                cmbType.SelectedIndex = clsShared.hingetypeCmb.HDPivot

                If pacificOpenTop() Then
                    If (mPacific.HngModel = mShowerUnit.HingeModels.Roosevelt) Then
                        If (mPacific.HngFace = mShowerUnit.HingeFaces.Squared) Then
                            cmbHinge.SelectedIndex = clsShared.HDPivot.RVSQ
                        Else
                            cmbHinge.SelectedIndex = clsShared.HDPivot.RVBEV
                        End If
                    Else
                        ' Signature exists only when it was added for a programmer, so the count
                        ' check avoids selecting a position that is not in the list.
                        If cmbHinge.Items.Count > clsShared.HDPivot.Signature Then cmbHinge.SelectedIndex = clsShared.HDPivot.Signature
                    End If
                Else
                    ' With a header, the heavy-duty pivot is chosen by face alone.
                    If (mPacific.HngFace = mShowerUnit.HingeFaces.Squared) Then
                        cmbHinge.SelectedIndex = clsShared.HDPivot.RVSQ
                    ElseIf (mPacific.HngFace = mShowerUnit.HingeFaces.Beveled) Then
                        cmbHinge.SelectedIndex = clsShared.HDPivot.RVBEV
                    End If
                End If

            Else ' Standard pivots
                cmbType.SelectedIndex = clsShared.hingetypeCmb.StdPivot
                If pacificOpenTop() Then
                    ' Open tops offer only the Roosevelt beveled GTW pivot at position 0.
                    cmbHinge.SelectedIndex = clsShared.StdPivot.RVBV
                Else

                    If (mPacific.HngModel = mShowerUnit.HingeModels.Roosevelt) Then
                        cmbHinge.SelectedIndex = stdPivot.RVBV
                    ElseIf (mPacific.HngModel = mShowerUnit.HingeModels.EasyLock) Then
                        cmbHinge.SelectedIndex = clsShared.StdPivot.ELBV
                    ElseIf (mPacific.HngModel = mShowerUnit.HingeModels.Prima) Then
                        cmbHinge.SelectedIndex = clsShared.StdPivot.Prima
                    End If
                End If


            End If
        End If
        ' Restored last because each hinge selection above clears the box; setting it re-enters
        ' the hinge handler, so the lookup picks the adjustable row.
        If mPacific.HngAdj Then ckAdj.Checked = True
    End Sub
    ''' <summary>
    ''' Turns the stored finish, via mPacific.translateHdColor, into the part-number suffix. A
    ''' non-empty flag gives CH instead of S for silver and the silver-mapped powder coats; the only
    ''' call here passes an empty flag. An unrecognized finish returns an empty string.
    ''' </summary>
    Private Function colorSuffix(Optional chFlag As String = "") As String    'reurns BN, ORB, PN
        Dim pColor As m3dPanel.pHdColor   'pacific HD_Color

        pColor = mPacific.translateHdColor(mPacific.optHDColor)
        If (pColor = m3dPanel.pHdColor.SLV And chFlag <> "") Then Return "CH"

        If (pColor = m3dPanel.pHdColor.SLV And chFlag = "") Then Return "S"
        If (pColor = m3dPanel.pHdColor.BN) Then Return "BN"
        If (pColor = m3dPanel.pHdColor.ORB) Then Return "ORB"
        If (pColor = m3dPanel.pHdColor.MB) Then Return "MB"
        If (pColor = m3dPanel.pHdColor.PN) Then Return "PN"
        If (pColor = m3dPanel.pHdColor.BB) Then Return "BB"
        If (pColor = m3dPanel.pHdColor.SB) Then Return "SB"
        If (pColor = m3dPanel.pHdColor.MG) Then Return "MG"
        ' pc HD options use Brushed Nickel, CRL silver and CRL PMB, 
        If (pColor = m3dPanel.pHdColor.PCBB) Then Return "BN"
        ' Both powder-coat PCBB and PCSB use the Brushed Nickel part.
        If (pColor = m3dPanel.pHdColor.PCSB) Then Return "BN"
        ' PCMB, PCWH, PCOWC and PCWV follow the same S-or-CH rule as silver.
        If (pColor = m3dPanel.pHdColor.PCMB And chFlag <> "") Then Return "CH"
        If (pColor = m3dPanel.pHdColor.PCMB And chFlag = "") Then Return "S"
        If (pColor = m3dPanel.pHdColor.PCWH And chFlag <> "") Then Return "CH"
        If (pColor = m3dPanel.pHdColor.PCWH And chFlag = "") Then Return "S"
        If (pColor = m3dPanel.pHdColor.PCOWC And chFlag <> "") Then Return "CH"
        If (pColor = m3dPanel.pHdColor.PCOWC And chFlag = "") Then Return "S"
        If (pColor = m3dPanel.pHdColor.PCWV And chFlag <> "") Then Return "CH"
        If (pColor = m3dPanel.pHdColor.PCWV And chFlag = "") Then Return "S"


        Return ""
    End Function

    ''' <summary>
    ''' Positions in cmbType when GTG is in use; the pivots keep positions 2 and 3 as in
    ''' hingetypeCmb.
    ''' </summary>
    Public Enum gtgHingeTypeCmb
        stdGTG
        HDGTG
        StdPivot
        HDPivot
    End Enum
    ''' <summary>
    ''' Positions in cmbType for wall-mounted layouts, in the order Load adds the entries.
    ''' </summary>
    Public Enum hingetypeCmb
        StdGTW
        HDGTW
        StdPivot
        HDPivot
    End Enum
    ''' <summary>
    ''' Positions in the standard GTW hinge list, in the order the type handler adds them;
    ''' setCurrent picks WASQHB for an adjustable Full_P back.
    ''' </summary>
    Public Enum stdGTW
        WASQFP
        WASQSP
        WASQOP
        WASQHB
        WABVHB
        WABVOP
        Geneva
        Pinnacle
    End Enum


    ''' <summary>
    ''' Positions in the heavy-duty GTW list; the brand entries Maxum and Vienna follow the five
    ''' Lincoln entries.
    ''' </summary>
    Public Enum HDGTW
        LCSQFP
        LCSQSP
        LCSQOP
        LCSQJM
        LCBVHB
        Maxum
        Vienna
    End Enum
    ''' <summary>
    ''' Positions in the heavy-duty pivot list; Signature exists only in the open-top list and only
    ''' when it was added.
    ''' </summary>
    Public Enum HDPivot
        RVSQ
        RVBEV
        Signature
    End Enum
    ''' <summary>
    ''' Positions in the standard pivot list with a header; the open-top list holds only the
    ''' position 0 entry.
    ''' </summary>
    Public Enum StdPivot

        RVBV
        ELBV
        Prima
    End Enum



End Class
