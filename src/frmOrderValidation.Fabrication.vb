' Builds the fabrication list for the order-validation form by adding rows to LVFab, each with a
' label and a value taken from the ishower model. Rows are added in a fixed order: door hinge
' offsets, left and right wall outages, out-of-level or out-of-plumb edges and specialty cuts for
' each side panel, door bottom and top, clamp fabrication sheets, and finally hinge cutouts. A
' value that reads "Level", "Plumb", "0" or empty means nothing is added for that check. Clamp and
' hinge rows show a sheet name only when isStandardCutoutDetail accepts the cutout detail;
' otherwise they show a prompt to review the glass sheets.
Partial Public Class frmOrderValidation
    Inherits System.Windows.Forms.Form
#Region "Collect Fab"
    ''' <summary>
    ''' Only adds rows to LVFab and never clears it, so calling this twice without clearing first
    ''' lists every row twice.
    ''' </summary>
    Private Sub loadLVFab()
        Dim hingeIndex As Integer
        ' Hinge rows need all three conditions: a nonzero mPacific.HngEdgeTop, at least one hinge
        ' on door(0), and a door being present. VB's And evaluates every operand, so door(0) is
        ' read even when noDoor is True.
        If mPacific.HngEdgeTop <> 0 And ishower.door(0).mhinges.length > 0 And Not noDoor Then
            For hingeIndex = 0 To ishower.door(0).mhinges.length - 1
                Dim Item As New ListViewItem(String.Format("Hinge({0})", hingeIndex + 1))
                With Item
                    ' The value joins the hinge offset and its reference, so an offset of 5
                    ' measured from "Top" reads "5 from Top".
                    .SubItems.Add(String.Format("{0} from {1}", ishower.door(0).mhinges(hingeIndex).mhingeoffset, ishower.door(0).mhinges(hingeIndex).moffsetfrom))
                End With
                LVFab.Items.Add(Item)
            Next
        End If
        ' With no left panels the left-wall outage comes from the door; otherwise it comes from
        ' the last left panel, index LLength - 1. VB names are case-insensitive, so PlumbLW and
        ' plumbLW are the same member.
        If LLength = 0 And ishower.door(0).PlumbLW <> "Plumb" Then
            Dim Item As New ListViewItem("Left Wall Outage")
            With Item
                .SubItems.Add(ishower.door(0).plumbLW)
            End With
            LVFab.Items.Add(Item)
        ElseIf LLength > 0 Then
            If ishower.leftofdoor(LLength - 1).plumbLW <> "Plumb" Then
                Dim Item As New ListViewItem("Left Wall Outage")
                With Item
                    .SubItems.Add(ishower.leftofdoor(LLength - 1).plumbLW)
                End With
                LVFab.Items.Add(Item)
            End If
        End If
        ' Mirrors the left-wall check, using RLength and rightofdoor.
        If RLength = 0 And ishower.door(0).PlumbRW <> "Plumb" Then
            Dim Item As New ListViewItem("Right Wall Outage")
            With Item
                .SubItems.Add(ishower.door(0).plumbRW)
            End With
            LVFab.Items.Add(Item)
        ElseIf RLength > 0 Then
            If ishower.rightofdoor(RLength - 1).plumbRW <> "Plumb" Then
                Dim Item As New ListViewItem("Right Wall Outage")
                With Item
                    .SubItems.Add(ishower.rightofdoor(RLength - 1).plumbRW)
                End With
                LVFab.Items.Add(Item)
            End If
        End If
        If LLength > 0 Then
            ' Panels are numbered from 1 in the labels, so index 0 is shown as "Panel(1)".
            For i As Integer = 0 To LLength - 1
                ' panelLoc is not local to this method, so after the loop it still holds the last
                ' panel number, or the last right-panel number once the next loop has run.
                panelLoc = i + 1
                ' VB's <> treats Nothing as equal to "", so the "" test excludes both a missing
                ' value and an empty one.
                If ishower.Leftofdoor(i).levelL1 <> "Level" And ishower.Leftofdoor(i).levelL1 <> "" Then
                    Dim Item As New ListViewItem(String.Format("left Panel({0}) Bottom", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).levelL1)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.Leftofdoor(i).levelL2 <> "Level" And ishower.Leftofdoor(i).levelL2 <> "" Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Seat 1", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).levelL2)
                    End With
                    LVFab.Items.Add(Item)
                End If
                ' This check excludes only Nothing, so an empty string passes both tests and adds
                ' a row with a blank value.
                If ishower.Leftofdoor(i).levelS1 <> "Level" And ishower.Leftofdoor(i).levelS1 IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Top", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).levelS1)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.Leftofdoor(i).levelL3 <> "" And ishower.Leftofdoor(i).levelL3 <> "Level" Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Seat 2", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).levelL3)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.Leftofdoor(i).PlumbR1 <> "" And ishower.Leftofdoor(i).PlumbR1 <> "Plumb" Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Rise 1", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).PlumbR1)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.Leftofdoor(i).PlumbR2 <> "" And ishower.Leftofdoor(i).PlumbR2 <> "Plumb" Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Rise 2", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).PlumbR2)
                    End With
                    LVFab.Items.Add(Item)
                End If
                ' "0" means there is no specialty-cut distance. An empty string is neither "0" nor
                ' Nothing, so it still adds a row.
                If ishower.Leftofdoor(i).PlumbLD <> "0" And ishower.Leftofdoor(i).PlumbLD IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Specialty cut distance(L)", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).PlumbLD)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.Leftofdoor(i).PlumbLS <> "" And ishower.Leftofdoor(i).PlumbLS IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Specialty cut(L)", panelLoc))
                    With Item
                        ' VB does not treat backslash as an escape, so the value holds two literal
                        ' backslashes; for example, PlumbLS "A" and PlumbLW "B" give "A \\ B".
                        .SubItems.Add(String.Format("{0} \\ {1}", ishower.Leftofdoor(i).PlumbLS, ishower.Leftofdoor(i).PlumbLW))
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.Leftofdoor(i).PlumbRD <> "0" And ishower.Leftofdoor(i).PlumbRD IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Specialty cut distance(R)", panelLoc))
                    With Item
                        .SubItems.Add(ishower.Leftofdoor(i).PlumbRD)
                    End With
                    LVFab.Items.Add(Item)
                End If
                ' Unlike the left-cut check above, only the "" test applies here; because of VB's
                ' string comparison, it also excludes Nothing.
                If ishower.Leftofdoor(i).PlumbRS <> "" Then
                    Dim Item As New ListViewItem(String.Format("Left Panel({0}) Specialty cut(R)", panelLoc))
                    With Item
                        .SubItems.Add(String.Format("{0} \\ {1}", ishower.Leftofdoor(i).PlumbRS, ishower.Leftofdoor(i).PlumbRW))
                    End With
                    LVFab.Items.Add(Item)
                End If
            Next
        End If
        ' Same checks, labels and value formats as the left-panel loop, applied to rightofdoor.
        If RLength > 0 Then
            For i As Integer = 0 To RLength - 1
                panelLoc = i + 1
                If ishower.rightofdoor(i).levelL1 <> "Level" And ishower.rightofdoor(i).levelL1 <> "" Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Bottom", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).levelL1)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).levelL2 <> "Level" And ishower.rightofdoor(i).levelL2 <> "" Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Seat 1", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).levelL2)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).levelS1 <> "Level" And ishower.rightofdoor(i).levelS1 IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Top", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).levelS1)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).levelL3 <> "Level" And ishower.rightofdoor(i).levelL3 <> "" Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Seat 2", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).levelL3)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).PlumbR1 <> "" And ishower.rightofdoor(i).PlumbR1 <> "Plumb" Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Rise 1", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).PlumbR1)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).PlumbR2 <> "Plumb" And ishower.rightofdoor(i).PlumbR2 <> "" Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Rise 2", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).PlumbR2)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).PlumbLD <> "0" And ishower.rightofdoor(i).PlumbLD IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Specialty cut distance(L)", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).PlumbLD)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).PlumbLS <> "" And ishower.rightofdoor(i).PlumbLS IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Specialty cut(L)", panelLoc))
                    With Item
                        .SubItems.Add(String.Format("{0} \\ {1}", ishower.rightofdoor(i).PlumbLS, ishower.rightofdoor(i).PlumbLW))
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).PlumbRD <> "0" And ishower.rightofdoor(i).PlumbRD IsNot Nothing Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Specialty cut distance(R)", panelLoc))
                    With Item
                        .SubItems.Add(ishower.rightofdoor(i).PlumbRD)
                    End With
                    LVFab.Items.Add(Item)
                End If
                If ishower.rightofdoor(i).PlumbRS <> "" Then
                    Dim Item As New ListViewItem(String.Format("Right Panel({0}) Specialty cut(R)", panelLoc))
                    With Item
                        .SubItems.Add(String.Format("{0} \\ {1}", ishower.rightofdoor(i).PlumbRS, ishower.rightofdoor(i).PlumbRW))
                    End With
                    LVFab.Items.Add(Item)
                End If
            Next
        End If
        ' Door level rows are added only when a door exists; an empty string passes these Nothing
        ' checks.
        If Not noDoor Then
            If ishower.door(0).levelL1 <> "Level" And (ishower.door(0).levelL1 IsNot Nothing) Then
                Dim Item As New ListViewItem("Door Bottom")
                With Item
                    .SubItems.Add(ishower.door(0).levelL1)
                End With
                LVFab.Items.Add(Item)
            End If
            If ishower.door(0).levelS1 <> "Level" And ishower.door(0).levelS1 IsNot Nothing Then
                Dim Item As New ListViewItem("Door Top")
                With Item
                    .SubItems.Add(ishower.door(0).levelS1)
                End With
                LVFab.Items.Add(Item)
            End If
        End If
        ' The clamp section runs when there are clamps on the bottom, on a wall or at the top, but
        ' never when Product is "Caribbean".
        If (hasClampsOnBottom() Or hasClampsOnWall() Or mPacific.atTop = m3dPanel.PanelStyles.Clamp) And Not Product = "Caribbean" Then
            ' The two "Sheet" variables hold the display name after clampFabName, while the two
            ' "Subsheet" variables keep the raw fab detail used for the cutout lookups below.
            Dim fabSubSheet As String = ""
            Dim fabSheet As String = ""
            Dim fabclampSubsheet As String = ""
            Dim fabclampsheet As String = ""
            ' Visits every panel in pdims except the door; clamps on the door never affect these
            ' sheets.
            For i As Integer = 0 To ishower.pdims.length - 1
                If ishower.pdims(i).pName <> "Door" Then
                    For j As Integer = 0 To ishower.pdims(i).mclamps.length - 1
                        ' Sleeve-over hardware of either kind is ignored, and so is GTG hardware
                        ' on the next line.
                        If ishower.pdims(i).mclamps(j).mhardwaretype <> mShowerUnit.pnlHardwareTypes.SleeveOverP _
                        And ishower.pdims(i).mclamps(j).mhardwaretype <> mShowerUnit.pnlHardwareTypes.SleeveOverW Then
                            If ishower.pdims(i).mclamps(j).mhardwaretype <> mShowerUnit.pnlHardwareTypes.GTG Then
                                ' Clamps on a left or right edge fill the first sheet pair, and
                                ' clamps on any other edge fill the second pair. Each pair is
                                ' overwritten, so the last matching clamp in panel and clamp order
                                ' decides the value.
                                If ishower.pdims(i).mclamps(j).mhardwarelocation = mShowerUnit.PanelEdges.LeftEdge _
                                Or ishower.pdims(i).mclamps(j).mhardwarelocation = mShowerUnit.PanelEdges.RightEdge Then
                                    fabSheet = String.Format("{0}", ishower.pdims(i).mclamps(j).mfabdetail)
                                    fabSubSheet = CStr(ishower.pdims(i).mclamps(j).mfabdetail)
                                Else
                                    fabclampsheet = String.Format("{0}", ishower.pdims(i).mclamps(j).mfabdetail)
                                    fabclampSubsheet = CStr(ishower.pdims(i).mclamps(j).mfabdetail)
                                End If
                            End If
                        End If
                    Next
                End If
            Next
            ' This GTW option replaces whatever the scan found on the left or right edges with a
            ' fixed sheet and detail number.
            If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then
                fabSheet = "GTW_2O_HD"
                ' The integer is converted implicitly to the string "56" because fabSubSheet is a
                ' String.
                fabSubSheet = 56
            End If
            ' Both sheet names go through clampFabName before they are compared or shown; an empty
            ' name stays empty unless clampFabName maps it to something else.
            fabSheet = clampFabName(fabSheet)
            fabclampsheet = clampFabName(fabclampsheet)

            ' Two rows appear only when both names are set and differ. If the names are equal,
            ' control falls to the next branch, which shows just the edge-clamp sheet.
            If fabSheet <> "" And fabclampsheet <> "" And fabSheet <> fabclampsheet Then
                ' Each row is checked on its own: one sheet can show its name while the other
                ' shows the review prompt.
                Dim isStdClampSheet As Boolean = isStandardCutoutDetail(fabSubSheet, getCutoutDetails(fabSubSheet))
                Dim isStdClampClampSubsheet As Boolean = isStandardCutoutDetail(fabclampSubsheet, getCutoutDetails(fabclampSubsheet))

                Dim clampName As String = ""
                Dim ClampClampName As String = ""
                ' The row labels depend on the GTW option; the single-row branches below always
                ' use "GTW Clamp Fab".
                If optGTW = GTWOptions.HD_Offset2H_hngSideOnly Then
                    clampName = "Hinge Side Clamp Fab"
                    ClampClampName = "Clamp Fab"
                Else
                    clampName = "GTW Clamp Fab"
                    ClampClampName = "Horizontal Clamp Fab"
                End If

                Dim clampLVItem = New ListViewItem(clampName)
                Dim ClampClampLVItem = New ListViewItem(ClampClampName)
                With clampLVItem
                    ' A non-standard cutout hides the sheet name and shows the review prompt in
                    ' its place.
                    If isStdClampSheet Then
                        .SubItems.Add(fabSheet)
                    Else
                        .SubItems.Add("Non-Standard - Review Glass sheets")
                    End If
                End With
                With ClampClampLVItem
                    If isStdClampClampSubsheet Then
                        .SubItems.Add((fabclampsheet))
                    Else
                        .SubItems.Add("Non-Standard - Review Glass sheets")
                    End If
                End With
                LVFab.Items.Add(clampLVItem)
                LVFab.Items.Add(ClampClampLVItem)
            ElseIf fabSubSheet <> "" Then
                Dim isStdClampSheet As Boolean = isStandardCutoutDetail(fabSubSheet, getCutoutDetails(fabSubSheet))

                Dim clampLVItem = New ListViewItem("GTW Clamp Fab")
                With clampLVItem
                    If isStdClampSheet Then
                        .SubItems.Add(fabSheet)
                    Else
                        .SubItems.Add("Non-Standard - Review Glass sheets")
                    End If
                End With
                LVFab.Items.Add(clampLVItem)
            ElseIf fabclampSubsheet <> "" Then
                Dim isStdClampClampsheet As Boolean = isStandardCutoutDetail(fabclampSubsheet, getCutoutDetails(fabclampSubsheet))

                Dim ClampClampLVItem = New ListViewItem("GTW Clamp Fab")
                With ClampClampLVItem
                    If isStdClampClampsheet Then
                        .SubItems.Add(fabclampsheet)
                    Else
                        .SubItems.Add("Non-Standard - Review Glass sheets")
                    End If
                End With
                LVFab.Items.Add(ClampClampLVItem)
            End If
        End If

        ' Hinge cutouts follow the same door and hinge conditions as the hinge rows at the top,
        ' but without the HngEdgeTop test.
        If ishower.door(0).mhinges.length > 0 And Not noDoor Then
            ' The hinge fab letter is turned into a cutout detail number, so the same
            ' standard-cutout test used for clamps can be applied.
            Dim hingecutno As String = m3dPanel.setCutoutDetailFromLetter(mPacific.hingeFab)
            Dim isStandardDoorSheet As Boolean = isStandardCutoutDetail(hingecutno, getCutoutDetails(hingecutno))
            Dim hingeLVItem As New ListViewItem("Hinge Cutouts")
            With hingeLVItem
                If isStandardDoorSheet Then
                    ' The name shown comes from hingeFabName, which is given the letter and not
                    ' the cutout number used for the check.
                    .SubItems.Add(hingeFabName(mPacific.hingeFab))
                Else
                    .SubItems.Add("Non-Standard - Review Glass sheets")
                End If
            End With
            LVFab.Items.Add(hingeLVItem)
        End If
    End Sub
#End Region
End Class
