''' <summary>
''' Dialog for editing one shower panel's fabrication hardware and towel bar, working directly on
''' the PanelDims objects the caller puts in thisPanel and prevPanel together with thisLocation and
''' thisIndex. On load, the panel's stored hardware fills LV1 and the towel bar fields are restored.
''' Cascading combo boxes (cmbType, then cmbEdge, then cmbFrom) offer only the choices that fit the
''' panel's shape, side and neighbours. btnAdd checks the distance before adding a row. btnSave
''' validates the towel bar, rebuilds thisPanel.mHardware from LV1, mirrors each GTG row onto
''' prevPanel, and sets saved so the caller can tell a save from a cancel.
''' </summary>
Public Class frmEuroHardware

#Region " Properties "

    ''' <summary>
    ''' Edited in place: the towel bar is written into mTbars by ValidTbar, and mHardware is rebuilt
    ''' by btnSave.
    ''' </summary>
    Public thisPanel As New PanelDims
    ''' <summary>
    ''' Neighbouring panel that receives the matching entry for each GTG row. mnuDelete_Click can
    ''' mark its entries as delete.
    ''' </summary>
    Public prevPanel As New PanelDims
    ''' <summary>
    ''' Side of the unit (iLeft or iRight) the panel sits on. It selects the picture, the edge names
    ''' and which of LeftPanel or RightPanel is used to find neighbours.
    ''' </summary>
    Public thisLocation As iLoc
    ''' <summary>
    ''' Position of this panel in LeftPanel or RightPanel. Zero means the panel is next to the door.
    ''' </summary>
    Public thisIndex As Integer

    ''' <summary>
    ''' Set only by btnSave_Click just before closing, so the caller can tell a save from a cancel
    ''' or a closed window.
    ''' </summary>
    Public saved As Boolean

#End Region


    '=================================================================================================
    '   Behaviors
    '=================================================================================================

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next tab stop. The key press is suppressed so no control also
        ' acts on Enter.
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmHardware_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Stays disabled unless TypeOptions, called through setPicture, finds at least one
        ' hardware type to offer.
        Panel1.Enabled = False

        ' Must come before the list is filled: it also runs TypeOptions, which sets up the whole
        ' cmbType, cmbEdge and cmbFrom cascade.
        setPicture()

        ' TOWEL BARS (OPTIONS)
        cmbTbar.SelectedIndex = 0
        txtTbHole.Text = 0
        ' Each selection change fires cmbTbar_SelectedIndexChanged, which resets the text boxes to
        ' that option's defaults. setThisTbar then puts back the saved measurements, but only if a
        ' span was stored.
        cmbTbar.SelectedItem = thisPanel.mTbars.mDesc
        setThisTbar()

        ' POPULATE LISTVIEW
        ' From PanelParam To LV1.Item  (fill the listview with existing panel params)
        Dim lvI As Integer
        ' Entries whose type is delete are skipped, so lvI counts only the rows actually added.
        ' Each row is type, edge, offset and from, which is the column layout used by
        ' validPosition and btnSave_Click.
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

        ' Opens the dialog 15 pixels right of the main frmEuroGlide window.
        Me.Left = frmEuroGlide.Left + 15

    End Sub

    ''' <summary>
    ''' Picks the diagram from the panel shape and side. A level panel uses one image for both
    ''' sides. A name that is neither level, buttress nor notch leaves the image unchanged.
    ''' </summary>
    Sub setPicture()
        ' need to figure the picture out one at a time
        If isLevelPanel() Then
            Image1.Image = My.Resources.LevelPanel

        ElseIf thisLocation = iLoc.iRight Then
            If isButtressPanel() Then
                Image1.Image = My.Resources.RightHalfPanel
            ElseIf isNotchPanel() Then
                Image1.Image = My.Resources.RightNotchPanel
            End If

        ElseIf thisLocation = iLoc.iLeft Then
            If isButtressPanel() Then
                Image1.Image = My.Resources.LeftHalfPanel
            ElseIf isNotchPanel() Then
                Image1.Image = My.Resources.LeftNotchPanel
            End If
        End If
        TypeOptions()
    End Sub

    Private Sub setThisTbar()
        ' A zero span means no towel bar was saved, so the defaults set by the combo change are
        ' kept.
        If thisPanel.mTbars.mTbarSpan = 0 Then Exit Sub
        txtTbSpan.Text = thisPanel.mTbars.mTbarSpan
        txtTbEdge.Text = thisPanel.mTbars.mFromEdge
        txtTbBtm.Text = thisPanel.mTbars.mFromBtm
        txtTbHole.Text = thisPanel.mTbars.mHoleSize
    End Sub

    Private Sub cmbTbar_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTbar.SelectedIndexChanged
        ' Each option resets all four boxes first. Index 0 leaves every value at zero, indexes 1
        ' and 2 set fixed 18 and 24 spans, and index 3 shows txtTbSpan so a custom span can be
        ' typed in.
        txtTbSpan.Visible = False
        txtTbSpan.Text = 0
        txtTbBtm.Text = 0
        txtTbEdge.Text = 0
        txtTbHole.Text = 0
        If cmbTbar.SelectedIndex = 1 Then
            txtTbSpan.Text = 18
            txtTbHole.Text = 0.4375
        End If
        If cmbTbar.SelectedIndex = 2 Then
            txtTbSpan.Text = 24
            txtTbHole.Text = 0.4375
        End If
        If cmbTbar.SelectedIndex = 3 Then
            txtTbSpan.Text = 0
            txtTbHole.Text = 0.4375
            txtTbSpan.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Double-click centres the bar across the width available at the chosen height. Above both
    ''' rises the width includes both seats; below rise1+rise2+2 it drops seat2; below rise1+2 only
    ''' pWidth is left. Example: pWidth 30, pSeat1 6, pSeat2 0, pRise1 10, pRise2 0, bottom 40 gives
    ''' margin 36; a span of 24 gives an edge of (36-24)/2 = 6.
    ''' </summary>
    Private Sub txtTbEdge_DoubleClick(sender As Object, e As EventArgs) Handles txtTbEdge.DoubleClick
        If cmbTbar.SelectedIndex > 0 Then
            Dim tbSpan As Single = CSng(txtTbSpan.Text)
            Dim tbMargin As Single = thisPanel.pWidth + thisPanel.pSeat1 + thisPanel.pSeat2
            Dim tbFromBottom As Single = dbl(txtTbBtm.Text)
            If tbFromBottom < thisPanel.pRise1 + thisPanel.pRise2 + 2 Then tbMargin = thisPanel.pWidth + thisPanel.pSeat1
            If tbFromBottom < thisPanel.pRise1 + 2 Then tbMargin = thisPanel.pWidth

            ' The field is left untouched unless the margin leaves at least 1 unit on each side of
            ' the span.
            If tbMargin >= tbSpan + 2 Then
                txtTbEdge.Text = Round16((tbMargin - tbSpan) / 2)
            End If
        End If
    End Sub

    Private Sub txtTbBtm_DoubleClick(sender As Object, e As EventArgs) Handles txtTbBtm.DoubleClick
        If cmbTbar.SelectedIndex > 0 Then txtTbBtm.Text = centerHandle()
    End Sub

    ''' <summary>
    ''' Height above 2*39.78125 (79.5625) caps the result at Round16(39.78125). A height over 2
    ''' gives Round16(height/2), so 72 gives 36. A height of 2 or less returns 0.
    ''' </summary>
    Function centerHandle() As Double
        Dim centerPos As Double
        Dim nHeight As Single = thisPanel.pHeight
        If nHeight > 2 * 39.78125 Then
            centerPos = Round16(39.78125)
        ElseIf nHeight > 2 Then
            Dim halfHeight As Double = Round16(nHeight / 2)
            centerPos = halfHeight
        End If
        Return centerPos
    End Function
    Private Function ValidTbar() As Boolean
        ' The form values are written into thisPanel before validation because TowelBarValidation
        ' reads them from the panel. On failure they are cleared again, so a rejected towel bar is
        ' never left stored.
        thisPanel.mTbars.mTbarSpan = CSng(txtTbSpan.Text)
        thisPanel.mTbars.mTbarLocation = thisLocation
        thisPanel.mTbars.mFromEdge = CSng(txtTbEdge.Text)
        thisPanel.mTbars.mFromBtm = CSng(txtTbBtm.Text)
        thisPanel.mTbars.mHoleSize = CSng(txtTbHole.Text)
        thisPanel.mTbars.mBTB = False
        thisPanel.mTbars.mDesc = cmbTbar.Text
        Dim ErrMsg As String = TowelBarValidation(thisPanel)
        ' The custom option (index 3) with a zero span overrides whatever message
        ' TowelBarValidation returned.
        If cmbTbar.SelectedIndex = 3 And CDbl(txtTbSpan.Text) = 0 Then
            ErrMsg = "Enter Towel Bar Width"
        End If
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

    ' GeneralPurpose temporary...
    Private Function typeToString(t As pnlHardwareTypes) As String
        ' Clamp and NoFab both show as GTW, so the list loses which one it was; btnSave_Click
        ' works it out again through setType. Any other type shows as an empty string.
        Select Case t
            Case pnlHardwareTypes.Clamp : Return "GTW"
            Case pnlHardwareTypes.NoFab : Return "GTW"
            Case pnlHardwareTypes.GTG : Return "GTG"
        End Select
        Return ""
    End Function


    '=================================================================================================
    '   Conditonals
    '=================================================================================================

    Private Function isGTW() As Boolean
        Return isGTW_W() Or isGTW_B()
    End Function

    Private Function isGTW_W() As Boolean
        ' The panel's style on the wall side counts as glass-to-wall when it is Clip or Clamp;
        ' isGTW_B applies the same test to the bottom.
        Return atWall = PanelStyles.Clip Or atWall = PanelStyles.Clamp
    End Function

    Private Function isGTW_B() As Boolean
        Return atBtm = PanelStyles.Clip Or atBtm = PanelStyles.Clamp
    End Function

    Private Function isInline() As Boolean
        ' Panel shape is read from substrings of pName. Fixed and Extra count as inline, as notch
        ' panels when egFixedRise or egExtraRise is above zero, and as level panels otherwise.
        If InStr(thisPanel.pName, "Inline") > 0 Then Return True
        If thisPanel.pName = "Fixed" Then Return True
        If thisPanel.pName = "Extra" Then Return True
        Return False
    End Function

    Private Function isNotchPanel() As Boolean
        If InStr(thisPanel.pName, "Notch") > 0 Then Return True ' notch panel
        If thisPanel.pName = "Fixed" And egFixedRise > 0 Then Return True ' Fixed Notch - has rises
        If thisPanel.pName = "Extra" And egExtraRise > 0 Then Return True ' Extra Stay with rise
        Return False
    End Function

    Private Function isButtressPanel() As Boolean
        If InStr(thisPanel.pName, "Half") > 0 Then Return True ' buttress panel
        Return False
    End Function

    Private Function isLevelPanel() As Boolean
        If InStr(thisPanel.pName, "Full") > 0 Then Return True ' Full Level Panel
        If thisPanel.pName = "Fixed" And egFixedRise = 0 Then Return True
        If thisPanel.pName = "Extra" And egExtraRise = 0 Then Return True
        Return False
    End Function


    Private Function pLeft() As Boolean
        Return thisLocation = iLoc.iLeft
    End Function

    Private Function pI() As Integer
        Return thisIndex - 1
    End Function

    Private Function goodPAngle() As Boolean
        If thisPanel.pAngle = 90 Then Return True

        Return False
    End Function

    ''' <summary>
    ''' Fixed and Extra previous panels take their type from egFixed or egExtra. Otherwise index 0
    ''' counts as next to a door, and higher indexes read the panel one lower on the same side.
    ''' </summary>
    Private Function prevPType() As panelTypes
        If prevPanel IsNot Nothing Then
            If prevPanel.pName = "Fixed" Then Return egFixed.pType
            If prevPanel.pName = "Extra" Then Return egExtra.pType
        End If
        If thisIndex = 0 Then Return panelTypes.Door
        If pLeft() Then
            Return LeftPanel(thisIndex - 1).pType
        Else
            Return RightPanel(thisIndex - 1).pType
        End If
    End Function

    ''' <summary>
    ''' The last index, or an empty next slot, counts as the wall.
    ''' </summary>
    Private Function nextPType() As panelTypes
        If thisIndex = UBound(LeftPanel) Then Return panelTypes.Wall
        If pLeft() Then
            If LeftPanel(thisIndex + 1) Is Nothing Then Return panelTypes.Wall
            Return LeftPanel(thisIndex + 1).pType
        Else
            If RightPanel(thisIndex + 1) Is Nothing Then Return panelTypes.Wall
            Return RightPanel(thisIndex + 1).pType
        End If
    End Function

    '=================================================================================================
    '   Conversions
    '=================================================================================================

    ' from iLoc (wallToString)
    ' from m3dPanel.PanelStyles (readType)
    ' to mShowerUnit (PanelEdges)  (oppositeEdge, setPrevFrom, readPrevFrom)

    Private Function wallToString(w As String) As String
        ' The generic "Wall" edge is stored as the side name, so a left panel's wall edge becomes
        ' "Left". Other edge names pass through unchanged.
        If w = "Wall" Then
            If thisLocation = iLoc.iLeft Then Return "Left"
            If thisLocation = iLoc.iRight Then Return "Right"
        Else
            Return w
        End If
        Return ""
    End Function

    Private Function readType(mtype As pnlHardwareTypes) As String
        Select Case mtype
            Case pnlHardwareTypes.GTG : Return "GTG"
            Case Else : Return "GTW"
        End Select
    End Function
    Private Function setType(mtype As String, mloc As String) As pnlHardwareTypes
        ' GTG rows keep GTG. Other rows take Clamp or NoFab from the style of the edge they sit
        ' on, and Left and Right are treated as the wall edge because wallToString stored them
        ' that way. A Zclip counts as NoFab only on the top edge.
        If mtype = "GTG" Then Return pnlHardwareTypes.GTG
        If mloc = "Wall" Or mloc = "Left" Or mloc = "Right" Then
            If atWall = PanelStyles.Clamp Then Return pnlHardwareTypes.Clamp
            If atWall = PanelStyles.Clip Then Return pnlHardwareTypes.NoFab
        ElseIf mloc = "Top" Then
            If atTop = PanelStyles.Clamp Then Return pnlHardwareTypes.Clamp
            If atTop = PanelStyles.Clip Then Return pnlHardwareTypes.NoFab
            If atTop = PanelStyles.Zclip Then Return pnlHardwareTypes.NoFab
        Else
            If atBtm = PanelStyles.Clamp Then Return pnlHardwareTypes.Clamp
            If atBtm = PanelStyles.Clip Then Return pnlHardwareTypes.NoFab
        End If
    End Function

    ''' <summary>
    ''' The GTG copy on the previous panel goes on the edge facing this one, so Left becomes
    ''' RightEdge and Right becomes LeftEdge.
    ''' </summary>
    Private Function oppositeEdge(mLoc As String) As PanelEdges
        If mLoc = "Left" Then Return PanelEdges.RightEdge
        If mLoc = "Right" Then Return PanelEdges.LeftEdge
    End Function

    Private Function setPrevFrom(mFrom As String) As PanelEdges
        If mFrom = "Top" Then Return PanelEdges.TopEdge
        ' On the previous panel, "Bottom" means that panel's lowest seat: S2Edge for a double
        ' notch and S1Edge for a notched panel. readPrevFrom reverses this mapping when deleting,
        ' so "Bottom" on a notched panel goes to S1Edge and reads back as "Bottom".
        If mFrom = "Bottom" And prevPType() = panelTypes.DoubleNotchPanel Then Return PanelEdges.S2Edge
        If mFrom = "Bottom" And prevPType() = panelTypes.NotchedPanel Then Return PanelEdges.S1Edge
        If mFrom = "Bottom" Then Return PanelEdges.BtmEdge
        If mFrom = "Left" Then Return PanelEdges.LeftEdge
        If mFrom = "Right" Then Return PanelEdges.RightEdge
        If mFrom = "Seat" Then Return PanelEdges.S1Edge
        If mFrom = "Rise" Then Return PanelEdges.R1Edge
    End Function
    Private Function readPrevFrom(mFrom As PanelEdges) As String
        If mFrom = PanelEdges.TopEdge Then Return "Top"
        If mFrom = PanelEdges.S2Edge And prevPType() = panelTypes.DoubleNotchPanel Then Return "Bottom"
        If mFrom = PanelEdges.S1Edge And prevPType() = panelTypes.NotchedPanel Then Return "Bottom"
        If mFrom = PanelEdges.BtmEdge Then Return "Bottom"
        If mFrom = PanelEdges.LeftEdge Then Return "Left"
        If mFrom = PanelEdges.RightEdge Then Return "Right"
        If mFrom = PanelEdges.S1Edge Then Return "Seat"
        If mFrom = PanelEdges.R1Edge Then Return "Rise"
        Return ""
    End Function

    '=================================================================================================
    '   ComboBox  (fab type and position options)
    '=================================================================================================

    Private Sub TypeOptions()
        cmbType.Items.Clear()
        ' And binds tighter than Or here, so GTW is offered when the next panel is the wall and
        ' the wall edge is GTW, or whenever the bottom is GTW. GTG needs a neighbour that is not
        ' Empty and a 90 degree angle.
        If nextPType() = panelTypes.Wall And isGTW_W() Or isGTW_B() Then cmbType.Items.Add("GTW")
        If prevPType() <> panelTypes.Empty And goodPAngle() Then cmbType.Items.Add("GTG")
        If cmbType.Items.Count > 0 Then
            cmbType.SelectedIndex = 0
            Panel1.Enabled = True
        End If
    End Sub

    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        cmbEdge.Items.Clear()
        ' GTG hardware always goes on the edge facing the previous panel: Right for left-side
        ' panels and Left for right-side panels.
        If cmbType.SelectedItem = "GTG" Then
            If pLeft() Then
                cmbEdge.Items.Add("Right")
            Else
                cmbEdge.Items.Add("Left")
            End If
        Else
            If nextPType() = panelTypes.Wall And isGTW_W() Then cmbEdge.Items.Add("Wall")
            If isLevelPanel() Then
                If isGTW_B() Then cmbEdge.Items.Add("Bottom")
            ElseIf isButtressPanel() Then
                If isGTW_B() Then cmbEdge.Items.Add("Bottom")
            ElseIf isNotchPanel() Then
                ' All three notch edges need the bottom style to be glass-to-wall; for level and
                ' buttress panels only Bottom is offered.
                If isGTW_B() Then cmbEdge.Items.Add("Bottom")
                If isGTW_B() Then cmbEdge.Items.Add("Rise")
                If isGTW_B() Then cmbEdge.Items.Add("Seat")
            End If
        End If
        If cmbEdge.Items.Count > 0 Then cmbEdge.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fills in the midpoint of the chosen edge's length, for example pWidth 33 gives
    ''' RoundUp16(16.5) for Bottom. Left, Right and Wall edges give 0.
    ''' </summary>
    Private Sub txtDist_DoubleClick(sender As Object, e As EventArgs) Handles txtDist.DoubleClick
        Dim mCenter As Single
        If cmbEdge.Text = "Top" Then
            mCenter = RoundUp16(thisPanel.topWidth / 2)
        ElseIf cmbEdge.Text = "Bottom" Then
            mCenter = RoundUp16(thisPanel.pWidth / 2)
        ElseIf cmbEdge.Text = "Seat" Then
            mCenter = RoundUp16(thisPanel.pSeat1 / 2)
        ElseIf cmbEdge.Text = "Rise" Then
            mCenter = RoundUp16(thisPanel.pRise1 / 2)
        End If
        txtDist.Text = mCenter
    End Sub
    Private Sub cmbEdge_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEdge.SelectedIndexChanged
        cmbFrom.Items.Clear()
        ' Sets which reference point the offset is measured from. For side edges that is Top or
        ' Bottom. For the wall it is Seat on notch panels and Bottom otherwise, with Top added in
        ' both cases. For the bottom it is the inner side first, then Rise on notch panels or the
        ' outer side otherwise.
        If cmbEdge.SelectedItem = "Right" Or cmbEdge.SelectedItem = "Left" Then
            cmbFrom.Items.Add("Top")
            cmbFrom.Items.Add("Bottom")

        ElseIf cmbEdge.SelectedItem = "Wall" Then
            If isNotchPanel() Then
                cmbFrom.Items.Add("Seat")
            Else
                cmbFrom.Items.Add("Bottom")
            End If
            cmbFrom.Items.Add("Top")

        ElseIf cmbEdge.SelectedItem = "Top" Then
            cmbFrom.Items.Add("Right")
            cmbFrom.Items.Add("Left")

        ElseIf cmbEdge.SelectedItem = "Bottom" Then

            If thisLocation = iLoc.iLeft Then
                cmbFrom.Items.Add("Right")
            End If
            If thisLocation = iLoc.iRight Then
                cmbFrom.Items.Add("Left")
            End If
            If isNotchPanel() Then
                cmbFrom.Items.Add("Rise")
            Else
                If thisLocation = iLoc.iLeft Then
                    cmbFrom.Items.Add("Left")
                End If
                If thisLocation = iLoc.iRight Then
                    cmbFrom.Items.Add("Right")
                End If
            End If
        ElseIf cmbEdge.SelectedItem = "Seat" Then
            If thisLocation = iLoc.iLeft Then
                cmbFrom.Items.Add("Left")
            End If
            If thisLocation = iLoc.iRight Then
                cmbFrom.Items.Add("Right")
            End If
            cmbFrom.Items.Add("Rise")

        ElseIf cmbEdge.SelectedItem = "Rise" Then
            cmbFrom.Items.Add("Bottom")

        End If
        If cmbFrom.Items.Count > 0 Then cmbFrom.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Keeps hardware at least 2 from both ends of its edge. Example: with pSeat1 10, a Seat
    ''' distance of 9 is rejected because 9 &gt; 10-2. The bottom of a buttress panel is limited by
    ''' pSeat1 instead of pWidth, and the Wall edge is limited by pHeight2.
    ''' </summary>
    Private Function validDistance() As Boolean
        Dim mEdge As String = cmbEdge.Text
        Dim mDist As Single = CSng(txtDist.Text)
        If mDist < 2 Then Return False
        If mEdge = "Seat" And mDist > thisPanel.pSeat1 - 2 Then Return False
        If mEdge = "Rise" And mDist > thisPanel.pRise1 - 2 Then Return False
        If mEdge = "Bottom" And isButtressPanel() Then
            If mDist > thisPanel.pSeat1 - 2 Then Return False
        ElseIf mEdge = "Bottom" Then
            If mDist > thisPanel.pWidth - 2 Then Return False
        End If
        If (mEdge = "Left" Or mEdge = "Right") And mDist > thisPanel.pHeight - 2 Then
            Return False
        ElseIf mEdge = "Wall" And mDist > thisPanel.pHeight2 - 2 Then
            Return False
        End If
        Return True
    End Function
    Private Function validPosition() As Boolean
        ' The edge goes through wallToString so it matches the form stored in the list's edge
        ' column. Only rows with the same edge and the same reference point are compared.
        Dim mEdge As String = wallToString(cmbEdge.Text)
        Dim mDist As Single = CSng(txtDist.Text)
        Dim mFrom As String = cmbFrom.Text
        For z = 0 To LV1.Items.Count - 1
            If LV1.Items(z).SubItems(1).Text = mEdge And LV1.Items(z).SubItems(3).Text = mFrom Then
                ' Rejects distances within 2 inclusive of an existing row. With an existing offset
                ' of 20, both 18 and 22 are refused, while 22.0625 is accepted.
                If dbl(LV1.Items(z).SubItems(2).Text) + 2 >= mDist And dbl(LV1.Items(z).SubItems(2).Text) - 2 <= mDist Then Return False
            End If
        Next
        Return True
    End Function
    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        ' Right-click opens the context menu that holds mnuDelete.
        If e.Button = MouseButtons.Right Then Popup.Show(sender, e.Location)
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Both checks read the current text boxes, and the row stores the same values, so stored
        ' rows can be compared again by validPosition.
        If Not validDistance() Then
            MsgBox("Positioning on this edge at this distance not allowed" & vbNewLine &
                   "Must be 2"" from either edge", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        If Not validPosition() Then
            MsgBox("Positioning on this hardware not allowed" & vbNewLine &
                   "Must be 2"" from other hardware", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        With LV1.Items.Add(cmbType.SelectedItem)
            .SubItems.Add(wallToString(cmbEdge.SelectedItem))
            .SubItems.Add(txtDist.Text)
            .SubItems.Add(cmbFrom.SelectedItem.ToString)
        End With
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If LV1.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to delete this fabrication items?", MsgBoxStyle.YesNo, "Delete!") = MsgBoxResult.Yes Then
                ' Only the first selected row is handled. For a GTG row, every GTG entry in
                ' prevPanel whose reference point reads back as the same text is marked delete
                ' instead of being removed from the array.
                If LV1.SelectedItems(0).Text = "GTG" Then
                    For i = 0 To prevPanel.mHardware.Length - 1
                        If readType(prevPanel.mHardware(i).mHardwareType) = "GTG" Then
                            If readPrevFrom(prevPanel.mHardware(i).mOffsetFrom) = LV1.SelectedItems(0).SubItems(3).Text Then
                                prevPanel.mHardware(i).mHardwareType = pnlHardwareTypes.delete
                            End If
                        End If
                    Next
                End If
                LV1.SelectedItems(0).Remove()
            End If
        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not ValidTbar() Then Exit Sub

        ' Every save rebuilds this panel's hardware from LV1. prevPanel is only ever added to, so
        ' its duplicates are avoided by addNewClamp.
        ReDim thisPanel.mHardware(-1)

        Dim mParam As pnlHardwareParam

        For h = 0 To LV1.Items.Count - 1
            ' The parameter is assigned field by field after this reset, so no value carries over
            ' from the row before.
            mParam = Nothing
            mParam.mHardwareType = setType(LV1.Items(h).Text, LV1.Items(h).SubItems(1).Text)
            mParam.mHardwareLocation = location_fromString(LV1.Items(h).SubItems(1).Text)
            mParam.mHardwareOffset = CSng(LV1.Items(h).SubItems(2).Text)
            mParam.mOffsetFrom = location_fromString(LV1.Items(h).SubItems(3).Text)

            ' For a GTG row, the same offset is also added to the facing edge of prevPanel, with
            ' its reference point translated by setPrevFrom.
            addNewClamp(thisPanel, mParam)

            ' GTG = Offset is followed by corresponding Offset in adjacent panel
            If LV1.Items(h).Text = "GTG" Then
                mParam = Nothing

                mParam.mHardwareType = setType(LV1.Items(h).Text, LV1.Items(h).SubItems(1).Text)
                mParam.mHardwareLocation = oppositeEdge(LV1.Items(h).SubItems(1).Text)
                mParam.mHardwareOffset = CSng(LV1.Items(h).SubItems(2).Text)
                mParam.mOffsetFrom = setPrevFrom(LV1.Items(h).SubItems(3).Text)

                addNewClamp(prevPanel, mParam)
            End If
        Next
        ' Runs only after every row has been stored.
        saved = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds c to the end of p.mHardware unless an entry with the same type, edge, offset and
    ''' reference point is already there. An empty array (UBound -1) skips the check, and ReDim
    ''' Preserve grows the array by one.
    ''' </summary>
    Private Sub addNewClamp(p As PanelDims, c As pnlHardwareParam)
        ' check for existing clamp
        Dim mLen As Integer
        For y = 0 To UBound(p.mHardware)
            If p.mHardware(y).mHardwareType = c.mHardwareType AndAlso
                p.mHardware(y).mHardwareLocation = c.mHardwareLocation AndAlso
                p.mHardware(y).mHardwareOffset = c.mHardwareOffset AndAlso
                p.mHardware(y).mOffsetFrom = c.mOffsetFrom Then

                Exit Sub
            End If
        Next
        mLen = p.mHardware.Length
        ReDim Preserve p.mHardware(mLen)
        p.mHardware(mLen) = c
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closes without setting saved, so the caller can tell nothing was saved. mnuDelete_Click
        ' may already have marked GTG entries in prevPanel as delete, and a cancel does not undo
        ' that.
        Me.Close()
    End Sub

End Class
