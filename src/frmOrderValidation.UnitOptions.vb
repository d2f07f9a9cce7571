' Fills the LVUnit list view with two-column rows, each a label and a value, summarising the
' unit's options and dimensions from form-level state such as Product, noDoor, the opt* fields,
' ishower and m3dPanel. Rows are added in a fixed order: general options first, then door hardware
' and glass choices that depend on the product, then door thickness or type, and finally
' measurements, ending with per-panel widths, seats and rises for the left and then the right
' panels. The method only appends rows and does not clear LVUnit, so a caller that wants a fresh
' list must clear it first. It also overwrites the form-level panelLoc field while it numbers the
' panels.
Partial Public Class frmOrderValidation
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Each row is built as a string array whose first element becomes the item text and whose second
  ''' becomes the first subitem, so every entry shows as label and value.
  ''' </summary>
  Private Sub loadLVUnit()
    Dim unitRow As String()
    Dim newUnitItem As System.Windows.Forms.ListViewItem
    ' A quantity of 1 or less adds no row, so only multi-unit orders show it.
    If UnitQty > 1 Then
      unitRow = New String() {"Unit Quantity", UnitQty}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If

    ' "Complete Unit" is the default and adds no row; any other value, including an empty string,
    ' is listed as it stands.
    If optGlazedKD <> "Complete Unit" Then
      unitRow = New String() {"Glazed/KD Option", optGlazedKD}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If
    ' Each customer-supplied flag adds a row whose value is the literal text "True" rather than
    ' the flag itself.
    If optCustHinge = True Then
      unitRow = New String() {"Customer Supplied Hinges", "True"}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If
    If optCustChannel = True Then
      unitRow = New String() {"Customer Supplied Channel", "True"}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If
    If optCustDoor = True Then
      unitRow = New String() {"Customer Supplied Door Panel", "True"}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If
    ' This door-hardware block runs only for Pacific units that have a door and are not
    ' glass-only; inside it the Door Sweep row is always added, even when optDoorSweep is empty.
    If noDoor = False And Not glassOnly() And Product = "Pacific" Then
      If optDoorDam <> "No Door Dam" Then
        unitRow = New String() {"Door Dam Included", "True"}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      ' A hinge seal or striker option of 0 means none was chosen and adds no row; any other value
      ' is shown through string interpolation.
      If optHingeSeal <> 0 Then
        unitRow = New String() {"Hinge Seal Option", $"{optHingeSeal}"}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      If optDoorStriker <> 0 Then
        unitRow = New String() {"Door Striker Option", $"{optDoorStriker}"}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      unitRow = New String() {"Door Sweep", optDoorSweep}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If

    ' The Pacific glass configuration needs a door, a non-empty option other than "3/8 Unit", and
    ' at least one side panel on either side.
    If noDoor = False And (optOptionGL <> "" And optOptionGL <> "3/8 Unit") And (LLength > 0 Or RLength > 0) Then
      If Product = "Pacific" Then
        unitRow = New String() {"Glass Configuration", optOptionGL}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
    End If
    If Product = "EuroGlide" Then
      ' EuroGlide shows the EuroGlass entry chosen by euroGOpt after converting it to Integer.
      unitRow = New String() {"Glass Configuration", EuroGlass(CInt(euroGOpt))}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If
    If Product = "EuroBypass" Then
      ' The EuroBypass row starts with only its label; its value is added as a subitem afterwards,
      ' depending on the chosen option.
      unitRow = New String() {"Unit Type"}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      If euroBPOpt = euroBPOpts.Duet Then
        newUnitItem.SubItems.Add("3/8"" Duet Slider")
      Else
        newUnitItem.SubItems.Add("3/8"" Duo Glide")
      End If
      LVUnit.Items.Add(newUnitItem)
    End If
    If Product = "Niagara" Then
      unitRow = New String() {"Glass Thickness", optOptionGL}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
    End If

    ' A row is added when there is a door and either its thickness is not 3/8 or the product is
    ' outside the four listed. For example, a Pacific unit with a 3/8 door fails both tests and
    ' adds nothing, while an Atlantic unit always passes the product test and shows AtlDoorOpt
    ' instead of a thickness.
    If noDoor = False And (ishower.door(0).pthick <> 3 / 8 Or (Product <> "Pacific" And Product <> "EuroGlide" And Product <> "EuroBypass" And Product <> "Niagara")) Then
      If Product = "Atlantic" Then
        unitRow = New String() {"Door Type", $"{AtlDoorOpt}"}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      Else
        unitRow = New String() {"Door Thickness", $"{Frac(ishower.door(0).pthick)} Door"}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
    End If

    ' Glass color and every measurement below are listed only when the order is not "Hardware
    ' Only".
    If optGlazedKD <> "Hardware Only" Then
      unitRow = New String() {"Glass Color", $"{optGLColor}"}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)
      If curbLeveler = True Then
        unitRow = New String() {"Curb Leveler", curbLevelVal}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      If noDoor = True Then
        unitRow = New String() {"Panels Only", "True"}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If

      ' LevelOpening is evaluated here and again in the door-width test, and its result is
      ' formatted through Frac.
      unitRow = New String() {"Total Curb Width", Frac(LevelOpening())}
      newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
      LVUnit.Items.Add(newUnitItem)

      ' The door width is listed only when it differs from the total curb width; with a curb of 60
      ' and a door of 60, no row is added.
      If noDoor = False And LevelOpening() <> ishower.door(0).pwidth Then
        unitRow = New String() {"Door Width", Frac(ishower.door(0).pwidth)}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      If noDoor = False Then
        ' The door height comes from m3dPanel.Shower, not from ishower, which supplies the other
        ' door values.
        unitRow = New String() {"Door Height", Frac(m3dPanel.Shower.Door(0).pHeight)}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      Dim ii As Integer
      If LLength > 0 Then
        For ii = 0 To LLength - 1


        Next
      End If
      ' Unit height is shown only for Pacific, Car-Hybrid and Niagara, and only when it is set and
      ' differs from doorHeight.
      If doorHeight <> unitHeight And unitHeight IsNot Nothing And (Product = "Pacific" Or Product = "Car-Hybrid" Or Product = "Niagara") Then
        unitRow = New String() {"Unit Height", Frac(unitHeight)}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      ' A transom adds two rows, one for its height from the first transom entry and one for
      ' optTransom.
      If m3dPanel.hasTransom Then
        unitRow = New String() {"Transom Height", Frac(ishower.transom(0).pTransH)}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
        unitRow = New String() {"Tansom Type", $"{optTransom}"}
        newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
        LVUnit.Items.Add(newUnitItem)
      End If
      ' Left panels are numbered from 1, so index 0 is shown as "Left Panel (1)"; each width, seat
      ' and rise is listed only when its value is not "0".
      If LLength > 0 Then
        For ii = 0 To LLength - 1
          panelLoc = ii + 1
          If ishower.leftofdoor(ii).pwidth <> "0" Then
            unitRow = New String() {$"Left Panel ({panelLoc}) Width", Frac(ishower.leftofdoor(ii).pwidth)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.leftofdoor(ii).pSeat1 <> "0" Then
            unitRow = New String() {$"Left Panel ({panelLoc}) Seat 1", Frac(ishower.leftofdoor(ii).pSeat1)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.leftofdoor(ii).pSeat2 <> "0" Then
            unitRow = New String() {$"Left Panel ({panelLoc}) Seat 2", Frac(ishower.leftofdoor(ii).pSeat2)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.leftofdoor(ii).prise1 <> "0" Then
            unitRow = New String() {$"Left Panel ({panelLoc}) Rise 1", Frac(ishower.leftofdoor(ii).prise1)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.leftofdoor(ii).prise2 <> "0" Then
            unitRow = New String() {$"Left Panel ({panelLoc}) Rise 2", Frac(ishower.leftofdoor(ii).prise2)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
        Next
      End If

      ' Right panels follow the same pattern and restart panelLoc at 1, so after both loops
      ' panelLoc holds RLength if there are any right panels, and LLength otherwise.
      If RLength > 0 Then
        For ii = 0 To RLength - 1
          panelLoc = ii + 1
          If ishower.Rightofdoor(ii).pwidth <> "0" Then
            unitRow = New String() {$"Right Panel ({panelLoc}) Width", Frac(ishower.Rightofdoor(ii).pwidth)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.Rightofdoor(ii).pSeat1 <> "0" Then
            unitRow = New String() {$"Right Panel ({panelLoc}) Seat 1", Frac(ishower.Rightofdoor(ii).pSeat1)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.Rightofdoor(ii).pSeat2 <> "0" Then
            unitRow = New String() {$"Right Panel ({panelLoc}) Seat 2", Frac(ishower.Rightofdoor(ii).pSeat2)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.Rightofdoor(ii).prise1 <> "0" Then
            unitRow = New String() {$"Right Panel ({panelLoc}) Rise 1", Frac(ishower.Rightofdoor(ii).prise1)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
          If ishower.Rightofdoor(ii).prise2 <> "0" Then
            unitRow = New String() {$"Right Panel ({panelLoc}) Rise 2", Frac(ishower.Rightofdoor(ii).prise2)}
            newUnitItem = New System.Windows.Forms.ListViewItem(unitRow)
            LVUnit.Items.Add(newUnitItem)
          End If
        Next
      End If
    End If
  End Sub
End Class
