''' <summary>
''' Extra clamps, clips and a towel bar for one side panel. The caller sets thisPanel, thisLocation,
''' thisIndex and, past the first panel, prevPanel; after it closes it reads saved, and writes back
''' thisPanel and prevPanel (a GTG clamp also goes on the previous panel).
''' </summary>
Public Class frmHardware

    ''' <summary>
    ''' Keeps the towel bar and hardware being edited. Load fills the list from mHardware, and only
    ''' a successful save rebuilds it.
    ''' </summary>
    Public thisPanel As New PanelDims
    Public prevPanel As New PanelDims
    ''' <summary>
    ''' Chooses the side. It picks the LeftPanel or RightPanel array in nextPType, the images in
    ''' setPicture, and the side names that "Wall", inner and outer edges resolve to.
    ''' </summary>
    Public thisLocation As iLoc
    ''' <summary>
    ''' Index 0 is the panel next to the door. There prevPType answers Door, TypeOptions offers no
    ''' GTG, and no twin clamp is written to prevPanel.
    ''' </summary>
    Public thisIndex As Integer
    ''' <summary>
    ''' Set only by btnSave_Click, after the towel bar has passed ValidTbar; Cancel and the close
    ''' box leave it False.
    ''' </summary>
    Public saved As Boolean

    ''' <summary>
    ''' A form-level KeyDown sees keys typed in child controls only when KeyPreview is on. Enter
    ''' then moves focus in tab order, and suppressing the key stops the focused control from also
    ''' handling it.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmHardware_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' TypeOptions, called from setPicture, enables the clamp panel only when a type is offered.
        Panel1.Enabled = False
        ' Runs first so that TypeOptions can enable Panel1 and start the chain that fills cmbType,
        ' cmbEdge and cmbFrom.
        setPicture()

        ' Each assignment fires cmbTbar_SelectedIndexChanged. Index 0 clears the boxes, and the
        ' stored description then loads that type's defaults.
        cmbTbar.SelectedIndex = 0
        cmbTbar.SelectedItem = thisPanel.mTbars.mDesc
        ' Runs after the selection events so the stored span, edge, bottom and hole values
        ' overwrite the defaults they just wrote.
        setThisTbar()

        ' Entries marked delete are not listed, so they are dropped on save.
        Dim lvI As Integer
        ' lvI counts only the rows added, so sub-items go on the right row. Example: entries
        ' Clamp, delete, GTG become rows 0 and 1.
        For h = 0 To thisPanel.mHardware.Length - 1
            With thisPanel.mHardware(h)
                If .mHardwareType <> pnlHardwareTypes.delete Then
                    LV1.Items.Add(typeToString(.mHardwareType))
                    LV1.Items(lvI).SubItems.Add(location_toString(.mHardwareLocation))
                    LV1.Items(lvI).SubItems.Add(.mHardwareOffset)
                    LV1.Items(lvI).SubItems.Add(location_toString(.mOffsetFrom))
                    lvI += 1
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Tests run in order, so a level name wins on either side. A name with "Half" is tested before
    ''' "Double", and a name matching no test keeps the current image.
    ''' </summary>
    Sub setPicture()
        If isLevelPanel() Then
            Image1.Image = My.Resources.LevelPanel
        ElseIf thisLocation = iLoc.iRight Then
            If isButtressPanel() Then
                Image1.Image = IIf(isNotchPanel(), My.Resources.RightHalfNotchPanel, My.Resources.RightHalfPanel)
            ElseIf isDoubleNotch() Then
                Image1.Image = My.Resources.RightDblNotchPanel
            ElseIf isNotchPanel() Then
                Image1.Image = My.Resources.RightNotchPanel
            End If
        ElseIf thisLocation = iLoc.iLeft Then
            If isButtressPanel() Then
                Image1.Image = IIf(isNotchPanel(), My.Resources.LeftHalfNotchPanel, My.Resources.LeftHalfPanel)
            ElseIf isDoubleNotch() Then
                Image1.Image = My.Resources.LeftDblNotchPanel
            ElseIf isNotchPanel() Then
                Image1.Image = My.Resources.LeftNotchPanel
            End If
        End If
        TypeOptions()
    End Sub

    Private Sub setThisTbar()
        ' A span of 0 means no stored towel bar, so the defaults from the selection stay.
        If thisPanel.mTbars.mTbarSpan = 0 Then Exit Sub
        txtTbSpan.Text = thisPanel.mTbars.mTbarSpan
        txtTbEdge.Text = thisPanel.mTbars.mFromEdge
        txtTbBtm.Text = thisPanel.mTbars.mFromBtm
        txtTbHole.Text = thisPanel.mTbars.mHoleSize
    End Sub

    ''' <summary>
    ''' Every change first zeroes all four boxes, so no value from the previous type survives. Index
    ''' 0 leaves them all at 0.
    ''' </summary>
    Private Sub cmbTbar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTbar.SelectedIndexChanged
        ' 1 = 18 single sided, 2 = 24 single sided, 3 = 24 back to back, 4 = customer supplied.
        txtTbSpan.Visible = False
        txtTbSpan.Text = 0
        txtTbBtm.Text = 0
        txtTbEdge.Text = 0
        txtTbHole.Text = 0
        If cmbTbar.SelectedIndex = 1 Then
            txtTbSpan.Text = 18
            txtTbHole.Text = 0.4375
        End If
        If cmbTbar.SelectedIndex = 2 Or cmbTbar.SelectedIndex = 3 Then
            txtTbSpan.Text = 24
            txtTbHole.Text = 0.4375
        End If
        If cmbTbar.SelectedIndex = 4 Then
            txtTbHole.Text = 0.4375
            ' Only the customer-supplied type shows the span box for a typed width; ValidTbar
            ' rejects it if left at 0.
            txtTbSpan.Visible = True
        End If
    End Sub

    Private Sub txtTbEdge_DoubleClick(sender As Object, e As EventArgs) Handles txtTbEdge.DoubleClick
        If cmbTbar.SelectedIndex > 0 Then
            ' The usable width depends on the bar height: below pRise1 + 2 only pWidth counts,
            ' below pRise1 + pRise2 + 2 the first seat is added.
            Dim tbSpan As Single = CSng(txtTbSpan.Text)
            ' Example: pWidth 30, pSeat1 10, pSeat2 8, pRise1 20, pRise2 15. A bar 40 from the
            ' bottom keeps 48; at 30 (below 37) the margin is 40; at 10 (below 22) it is 30.
            Dim tbMargin As Single = thisPanel.pWidth + thisPanel.pSeat1 + thisPanel.pSeat2
            Dim tbFromBottom As Single = dbl(txtTbBtm.Text)
            If tbFromBottom < thisPanel.pRise1 + thisPanel.pRise2 + 2 Then tbMargin = thisPanel.pWidth + thisPanel.pSeat1
            If tbFromBottom < thisPanel.pRise1 + 2 Then tbMargin = thisPanel.pWidth
            ' With margin 30 and span 24, 30 >= 26 gives (30 - 24) / 2 = 3 through Round16. When
            ' the bar leaves less than 2 spare, the box is left unchanged.
            If tbMargin >= tbSpan + 2 Then
                txtTbEdge.Text = Round16((tbMargin - tbSpan) / 2)
            End If
        End If
    End Sub

    Private Sub txtTbBtm_DoubleClick(sender As Object, e As EventArgs) Handles txtTbBtm.DoubleClick
        If cmbTbar.SelectedIndex > 0 Then txtTbBtm.Text = centerHandle()
    End Sub

    Function centerHandle() As Double
        ' Half the panel height, but never above 39 25/32.
        Dim nHeight As Single = thisPanel.pHeight
        ' Example: pHeight 72 gives 36; pHeight 96 exceeds 79.5625 and gives the cap; a height of
        ' 2 or less gives 0.
        If nHeight > 2 * 39.78125 Then
            Return Round16(39.78125)
        ElseIf nHeight > 2 Then
            Return Round16(nHeight / 2)
        End If
        Return 0
    End Function

    Private Function ValidTbar() As Boolean
        ' Written before validation because TowelBarValidation reads thisPanel.
        thisPanel.mTbars.mTbarSpan = CSng(txtTbSpan.Text)
        thisPanel.mTbars.mTbarLocation = thisLocation
        thisPanel.mTbars.mFromEdge = CSng(txtTbEdge.Text)
        thisPanel.mTbars.mFromBtm = CSng(txtTbBtm.Text)
        thisPanel.mTbars.mHoleSize = CSng(txtTbHole.Text)
        ' The back-to-back flag is true only for index 3.
        thisPanel.mTbars.mBTB = cmbTbar.SelectedIndex = 3
        thisPanel.mTbars.mDesc = cmbTbar.Text
        Dim ErrMsg As String = TowelBarValidation(thisPanel)
        ' And evaluates both sides, so CDbl parses the span box even when another type is
        ' selected.
        If cmbTbar.SelectedIndex = 4 And CDbl(txtTbSpan.Text) = 0 Then ErrMsg = "Enter Towel Bar Width"
        ' On any error the span, edge, bottom, hole and description on thisPanel are zeroed, and
        ' False stops btnSave before hardware is touched.
        If ErrMsg.Length > 0 Then
            MsgBox(ErrMsg, MsgBoxStyle.Critical, "Error")
            thisPanel.mTbars.mTbarSpan = 0
            thisPanel.mTbars.mFromEdge = 0
            thisPanel.mTbars.mFromBtm = 0
            thisPanel.mTbars.mHoleSize = 0
            thisPanel.mTbars.mDesc = ""
            Return False
        End If
        Return True
    End Function

    Private Function typeToString(t As pnlHardwareTypes) As String
        ' Clamp and NoFab both show as GTW; setType picks between them from the install style.
        Select Case t
            Case pnlHardwareTypes.Clamp : Return "GTW"
            Case pnlHardwareTypes.NoFab : Return "GTW"
            Case pnlHardwareTypes.GTG : Return "GTG"
        End Select
        ' Any other type, including delete, shows as an empty string.
        Return ""
    End Function

    Private Function isGTW_W() As Boolean
        ' atWall and atBtm hold the install style at the wall and at the bottom; either Clip or
        ' Clamp permits GTW there.
        Return atWall = PanelStyles.Clip Or atWall = PanelStyles.Clamp
    End Function

    Private Function isGTW_B() As Boolean
        Return atBtm = PanelStyles.Clip Or atBtm = PanelStyles.Clamp
    End Function

    ''' <summary>
    ''' The panel kind is read from its name, as the add-panel dialogs write it.
    ''' </summary>
    Private Function isNotchPanel() As Boolean
        Return InStr(thisPanel.pName, "Notch") > 0
    End Function

    Private Function isDoubleNotch() As Boolean
        Return InStr(thisPanel.pName, "Double") > 0
    End Function

    Private Function isButtressPanel() As Boolean
        Return InStr(thisPanel.pName, "Half") > 0
    End Function

    Private Function isLevelPanel() As Boolean
        Return InStr(thisPanel.pName, "Full") > 0 Or InStr(thisPanel.pName, "End-Cap") > 0
    End Function

    Private Function pLeft() As Boolean
        Return thisLocation = iLoc.iLeft
    End Function

    Private Function prevPType() As panelTypes
        ' The panel before the first one is the door.
        If thisIndex = 0 Then Return panelTypes.Door
        Return prevPanel.pType
    End Function

    Private Function nextPType() As panelTypes
        ' The last slot, or an empty next slot on this side, counts as the wall. The bound is
        ' taken from LeftPanel for both sides, so RightPanel must be at least as long.
        If thisIndex = UBound(LeftPanel) Then Return panelTypes.Wall
        If pLeft() Then
            If LeftPanel(thisIndex + 1) Is Nothing Then Return panelTypes.Wall
            Return LeftPanel(thisIndex + 1).pType
        Else
            If RightPanel(thisIndex + 1) Is Nothing Then Return panelTypes.Wall
            Return RightPanel(thisIndex + 1).pType
        End If
    End Function

    Private Function wallToString(w As String) As String
        ' Wall is stored as Left or Right by side.
        If w = "Wall" Then
            ' The side name is what the list stores, so validPosition and setType see "Left" or
            ' "Right", never "Wall".
            If thisLocation = iLoc.iLeft Then Return "Left"
            If thisLocation = iLoc.iRight Then Return "Right"
            Return ""
        End If
        Return w
    End Function

    Private Function readType(mtype As pnlHardwareTypes) As String
        If mtype = pnlHardwareTypes.GTG Then Return "GTG"
        Return "GTW"
    End Function

    Private Function setType(mtype As String, mloc As String) As pnlHardwareTypes
        If mtype = "GTG" Then Return pnlHardwareTypes.GTG
        ' GTG returns above, so "Left" or "Right" here can only be a converted wall edge. Example:
        ' atBtm Clip with edge Bottom gives NoFab, while atWall Clamp with edge Right gives Clamp.
        If mloc = "Wall" Or mloc = "Left" Or mloc = "Right" Then
            If atWall = PanelStyles.Clip Then Return pnlHardwareTypes.NoFab
        Else
            If atBtm = PanelStyles.Clip Then Return pnlHardwareTypes.NoFab
        End If
        Return pnlHardwareTypes.Clamp
    End Function

    Private Function oppositeEdge(mLoc As String) As PanelEdges
        ' The twin clamp sits on the previous panel's edge facing this one: "Left" maps to
        ' RightEdge, and anything else to LeftEdge.
        If mLoc = "Left" Then Return PanelEdges.RightEdge
        Return PanelEdges.LeftEdge
    End Function

    Private Function setPrevFrom(mFrom As String) As PanelEdges
        ' Bottom on a notched previous panel is its lowest seat edge.
        If mFrom = "Top" Then Return PanelEdges.TopEdge
        If mFrom = "Bottom" And prevPType() = panelTypes.DoubleNotchPanel Then Return PanelEdges.S2Edge
        If mFrom = "Bottom" And prevPType() = panelTypes.NotchedPanel Then Return PanelEdges.S1Edge
        Return PanelEdges.BtmEdge
    End Function

    Private Function readPrevFrom(mFrom As PanelEdges) As String
        ' Every edge but TopEdge reads as "Bottom", so the S1 and S2 edges written by setPrevFrom
        ' still match in mnuDelete.
        If mFrom = PanelEdges.TopEdge Then Return "Top"
        Return "Bottom"
    End Function

    Private Sub TypeOptions()
        ' Rebuilt on each call; if nothing is added, Panel1 keeps the disabled state set in Load.
        cmbType.Items.Clear()
        ' GTW needs a wall or bottom clip/clamp install; at the wall only on the last panel.
        If (nextPType() = panelTypes.Wall And isGTW_W()) Or isGTW_B() Then cmbType.Items.Add("GTW")
        ' GTG clamps this panel to the previous one, so the first panel has none.
        If thisIndex > 0 Then cmbType.Items.Add("GTG")
        If cmbType.Items.Count > 0 Then
            ' Fires cmbType_SelectedIndexChanged, which fills cmbEdge, whose own event fills
            ' cmbFrom.
            cmbType.SelectedIndex = 0
            Panel1.Enabled = True
        End If
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        cmbEdge.Items.Clear()
        If cmbType.SelectedItem = "GTG" Then
            ' The edge that meets the previous panel: its right edge on the left side.
            cmbEdge.Items.Add(IIf(pLeft(), "Right", "Left"))
        Else
            ' Wall is offered only under the same rule TypeOptions used to offer GTW at the wall.
            If nextPType() = panelTypes.Wall And isGTW_W() Then cmbEdge.Items.Add("Wall")
            If isGTW_B() Then
                cmbEdge.Items.Add("Bottom")
                If isNotchPanel() Then
                    cmbEdge.Items.Add("Rise")
                    cmbEdge.Items.Add("Seat")
                End If
            End If
        End If
        If cmbEdge.Items.Count > 0 Then cmbEdge.SelectedIndex = 0
    End Sub

    Private Sub cmbEdge_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEdge.SelectedIndexChanged
        cmbFrom.Items.Clear()
        ' outer is the panel's own side name and inner the other side. They set which end a
        ' distance along the bottom or seat is measured from.
        Dim outer As String = IIf(pLeft(), "Left", "Right")
        Dim inner As String = IIf(pLeft(), "Right", "Left")
        Select Case cmbEdge.SelectedItem
            Case "Right", "Left"
                cmbFrom.Items.Add("Top")
                cmbFrom.Items.Add("Bottom")
            Case "Wall"
                ' On a notched panel the wall edge is measured from the seat instead of the
                ' bottom.
                cmbFrom.Items.Add(IIf(isNotchPanel(), "Seat", "Bottom"))
                cmbFrom.Items.Add("Top")
            Case "Bottom"
                cmbFrom.Items.Add(inner)
                cmbFrom.Items.Add(IIf(isNotchPanel(), "Rise", outer))
            Case "Seat"
                cmbFrom.Items.Add(outer)
                cmbFrom.Items.Add("Rise")
            Case "Rise"
                cmbFrom.Items.Add("Bottom")
        End Select
        If cmbFrom.Items.Count > 0 Then cmbFrom.SelectedIndex = 0
    End Sub

    Private Sub txtDist_DoubleClick(sender As Object, e As EventArgs) Handles txtDist.DoubleClick
        ' Centres the hardware on the chosen edge.
        Dim mCenter As Single
        If cmbEdge.Text = "Bottom" Then
            ' Example: bottom of a 30 wide panel gives 15; a buttress panel uses pSeat1 instead.
            ' The left and right GTG edges fall to the final Else and use pHeight.
            mCenter = RoundUp16(IIf(isButtressPanel(), thisPanel.pSeat1, thisPanel.pWidth) / 2)
        ElseIf cmbEdge.Text = "Seat" Then
            mCenter = RoundUp16(thisPanel.pSeat1 / 2)
        ElseIf cmbEdge.Text = "Rise" Then
            mCenter = RoundUp16(thisPanel.pRise1 / 2)
        ElseIf cmbEdge.Text = "Wall" Then
            mCenter = RoundUp16(thisPanel.pHeight2 / 2)
        Else
            mCenter = RoundUp16(thisPanel.pHeight / 2)
        End If
        txtDist.Text = mCenter
    End Sub

    Private Function validDistance() As Boolean
        ' At least 2 from the reference edge and at most the edge length less 2.
        Dim mEdge As String = cmbEdge.Text
        Dim mDist As Single = dbl(txtDist.Text)
        ' Example: on a Seat with pSeat1 10, distances from 2 to 8 pass and 8.5 fails.
        If mDist < 2 Then Return False
        If mEdge = "Seat" And mDist > thisPanel.pSeat1 - 2 Then Return False
        If mEdge = "Rise" And mDist > thisPanel.pRise1 - 2 Then Return False
        If mEdge = "Bottom" And isButtressPanel() Then
            If mDist > thisPanel.pSeat1 - 2 Then Return False
        ElseIf mEdge = "Bottom" Then
            If mDist > thisPanel.pWidth - 2 Then Return False
        End If
        If (mEdge = "Left" Or mEdge = "Right") And mDist > thisPanel.pHeight - 2 Then Return False
        If mEdge = "Wall" And mDist > thisPanel.pHeight2 - 2 Then Return False
        Return True
    End Function

    Private Function validPosition() As Boolean
        ' No two pieces within 2 of each other on the same edge measured from the same side.
        Dim mEdge As String = wallToString(cmbEdge.Text)
        Dim mDist As Single = dbl(txtDist.Text)
        Dim mFrom As String = cmbFrom.Text
        For z = 0 To LV1.Items.Count - 1
            If LV1.Items(z).SubItems(1).Text = mEdge And LV1.Items(z).SubItems(3).Text = mFrom Then
                ' Both bounds are inclusive. Example: hardware at 10 on Right from Top rejects 8
                ' through 12 and allows 12.5. Rows with another edge or reference are ignored.
                If dbl(LV1.Items(z).SubItems(2).Text) + 2 >= mDist And dbl(LV1.Items(z).SubItems(2).Text) - 2 <= mDist Then Return False
            End If
        Next
        Return True
    End Function

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        ' The menu acts on the first selected row only.
        If e.Button = MouseButtons.Right Then Popup.Show(sender, e.Location)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If cmbType.SelectedIndex = -1 Or cmbEdge.SelectedIndex = -1 Or cmbFrom.SelectedIndex = -1 Then Exit Sub
        ' OrElse skips validDistance when the text is not numeric.
        If Not IsNumeric(txtDist.Text) OrElse Not validDistance() Then
            MsgBox("Positioning on this edge at this distance not allowed" & vbNewLine &
                   "Must be 2"" from either edge", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        If Not validPosition() Then
            MsgBox("Positioning on this hardware not allowed" & vbNewLine &
                   "Must be 2"" from other hardware", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        ' The distance is stored as typed; btnSave converts it with CSng.
        With LV1.Items.Add(cmbType.SelectedItem)
            .SubItems.Add(wallToString(cmbEdge.SelectedItem))
            .SubItems.Add(txtDist.Text)
            .SubItems.Add(cmbFrom.SelectedItem.ToString)
        End With
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Are you sure you want to delete this fabrication items?", MsgBoxStyle.YesNo, "Delete!") = MsgBoxResult.Yes Then
            ' A GTG row on the first panel has no twin, so nothing outside this list changes.
            If LV1.SelectedItems(0).Text = "GTG" And thisIndex > 0 Then
                ' The matching clamp on the previous panel goes too.
                For i = 0 To prevPanel.mHardware.Length - 1
                    ' The match uses type, reference side and offset, not location. Any GTG on the
                    ' previous panel with the same from and offset is marked.
                    If readType(prevPanel.mHardware(i).mHardwareType) = "GTG" AndAlso
                        readPrevFrom(prevPanel.mHardware(i).mOffsetFrom) = LV1.SelectedItems(0).SubItems(3).Text AndAlso
                        prevPanel.mHardware(i).mHardwareOffset = dbl(LV1.SelectedItems(0).SubItems(2).Text) Then
                        ' Marked rather than removed, so the array keeps its length. The entry
                        ' drops out when that panel's list is next loaded and saved.
                        prevPanel.mHardware(i).mHardwareType = pnlHardwareTypes.delete
                    End If
                Next
            End If
            LV1.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A failed towel bar leaves the hardware arrays and saved unchanged and keeps the form
        ' open.
        If Not ValidTbar() Then Exit Sub

        ' The list is now the only source for this panel's hardware.
        ReDim thisPanel.mHardware(-1)
        Dim mParam As pnlHardwareParam
        For h = 0 To LV1.Items.Count - 1
            ' Resets every field to its default so no value from the previous row carries over.
            mParam = Nothing
            mParam.mHardwareType = setType(LV1.Items(h).Text, LV1.Items(h).SubItems(1).Text)
            mParam.mHardwareLocation = location_fromString(LV1.Items(h).SubItems(1).Text)
            mParam.mHardwareOffset = CSng(LV1.Items(h).SubItems(2).Text)
            mParam.mOffsetFrom = location_fromString(LV1.Items(h).SubItems(3).Text)
            addNewClamp(thisPanel, mParam)

            ' A GTG clamp has its twin on the facing edge of the previous panel.
            If LV1.Items(h).Text = "GTG" And thisIndex > 0 Then
                mParam = Nothing
                mParam.mHardwareType = pnlHardwareTypes.GTG
                ' The twin keeps the same offset; only the edge is flipped and the reference is
                ' mapped by setPrevFrom.
                mParam.mHardwareLocation = oppositeEdge(LV1.Items(h).SubItems(1).Text)
                mParam.mHardwareOffset = CSng(LV1.Items(h).SubItems(2).Text)
                mParam.mOffsetFrom = setPrevFrom(LV1.Items(h).SubItems(3).Text)
                ' prevPanel is not cleared first, so addNewClamp's duplicate check stops a repeat
                ' save from adding the same twin twice.
                addNewClamp(prevPanel, mParam)
            End If
        Next
        saved = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends c unless the same type, location, offset and from is already on the panel.
    ''' </summary>
    Private Sub addNewClamp(p As PanelDims, c As pnlHardwareParam)
        ' Equality is exact on all four fields, including the Single offset, so 10 and 10.0625
        ' count as different clamps.
        For y = 0 To UBound(p.mHardware)
            If p.mHardware(y).mHardwareType = c.mHardwareType AndAlso
                p.mHardware(y).mHardwareLocation = c.mHardwareLocation AndAlso
                p.mHardware(y).mHardwareOffset = c.mHardwareOffset AndAlso
                p.mHardware(y).mOffsetFrom = c.mOffsetFrom Then Exit Sub
        Next
        Dim mLen As Integer = p.mHardware.Length
        ' Grows the array by one and appends at the new last index.
        ReDim Preserve p.mHardware(mLen)
        p.mHardware(mLen) = c
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing here leaves saved False.
        Me.Close()
    End Sub

End Class
