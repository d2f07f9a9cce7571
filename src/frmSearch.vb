''' <summary>
''' A search form that queries configuration records and lists them in LV1, one row per record.
''' Loading runs from the Shown handler's reset, through the Submit button, to loadConfigs, which
''' calls dbConfigSearch, builds one ListViewItem per row into LoadList and passes it to
''' fillListView for shading and display. LoadList is the shared state: a column click reorders it
''' through sortColumn and repaints it with colorEveryOther, and the CSV export reads rows from it
''' in the order shown. The inhouse flag decides which status choices, customer controls and column
''' values appear. frmLoaded keeps loadConfigs from running until the form has first been shown.
''' </summary>
Public Class frmSearch

   ''' <summary>
   ''' Positions of LV1's columns. loadConfigs adds sub-items in exactly this order, so adding or
   ''' moving a column means changing both this enum and the sequence of SubItems.Add calls.
   ''' </summary>
   Public Enum Col
      serial = 0
      qty = 1
      product = 2
      status = 3
      location = 4
      team = 5
      customer = 6
      ponumber = 7
      builder = 8
      ticket = 9
      shipdate = 10
      SONumber = 11
      tid = 12
      createBy = 13
      createDt = 14
      lastBy = 15
      lastDt = 16
      bomPrice = 17
   End Enum

   ''' <summary>
   ''' Columns of a configuration row as dbConfig and dbConfigSearch return it (view_config, in the
   ''' order of ConfigData).
   ''' </summary>
   Public Enum cConfig
      serialNumber = ConfigData.ConfigID
      product = ConfigData.Product
      QE_Status = ConfigData.Status
      QE_Location = ConfigData.Location
      po_number = ConfigData.POnumber
      builder = ConfigData.builder
      create_by = ConfigData.createdBy
      create_date = ConfigData.createdDt
      last_edit_by = ConfigData.lastMaintBy
      last_edit_date = ConfigData.lastMaintDt
      TEMP_ID = ConfigData.trackingId
      Proposal_Notes = ConfigData.orderNotes
      revenueDate = ConfigData.shipDt
      bom_price = ConfigData.bomPrice
      OnHoldStatus = ConfigData.SubmitHold
      Ready_to_Order = ConfigData.QTtoSO
      customer = ConfigData.custName
      QE_Team = ConfigData.custTeam
      rush = ConfigData.priority
      Rush_reason = ConfigData.addon
      cUpdateNotes = ConfigData.internalNote
      Sales_Order_Number = ConfigData.soNumber
      Qty = ConfigData.quantity
      status_detail = ConfigData.built
      OnHoldReason = ConfigData.cxlReason
      Callout_Notes = ConfigData.ProdDetail
      Ticket_Number = ConfigData._open1_int
      sdShipDate = ConfigData.shipped
      ''' <summary>
      ''' These two indexes lie past ConfigData._lastField, so a row must have at least _lastField +
      ''' 10 columns to be read here. Requested_By and Cancel_Date reuse the same indexes, so the
      ''' status 10 branch in loadConfigs reads the same cells as the status 2 branch.
      ''' </summary>
      Collab_by = ConfigData._lastField + 8       ' statusBy
      Collab_Date = ConfigData._lastField + 9     ' statusDate
      Requested_By = Collab_by
      Cancel_Date = Collab_Date
   End Enum

   ''' <summary>
   ''' Stays False until frmMain_Shown has finished; loadConfigs does nothing while it is False.
   ''' </summary>
   Private frmLoaded As Boolean
   Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      ' Enter moves focus to the next tab-stop control, wrapping at the end. SuppressKeyPress
      ' keeps the key from also reaching the focused control.
      If e.KeyCode = Keys.Enter Then
         Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
         e.SuppressKeyPress = True
      ElseIf e.KeyCode = Keys.F1 Then
         frmHelpSearch.Show()
      End If
   End Sub
   Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
      ' The stored notice marks line breaks with "||". loadConfigs reads it again on each search,
      ' so a changed notice shows without reopening the form.
      lblNotice.Text = dbReadControlField("Notice").Replace("||", vbNewLine)

      If Dev Then Me.BackColor = DevColor

      ' Sets the row height to 25 pixels through a 1-pixel-wide image list; see setLV_row_Height.
      setLV_row_Height(LV1, 25)

      ssName.Text = MyUser(mUser.name)
      ssRole.Text = Role_toString(MyUser(mUser.role))
      ssLocation.Text = MyUser(mUser.location)
      ssEmail.Text = MyUser(mUser.email)
      ssAccount.Text = MyUser(mUser.account)

      ' Only inhouse users can pick a customer or a location. Other users keep the customer Tag
      ' that reset_me sets, which is their own account.
      cmbLoc.Enabled = inhouse
      tCust.Visible = inhouse
      lCust.Visible = inhouse
      btnCustomer.Visible = inhouse

      ' The list is rebuilt in display order. "Converted" and the last three entries appear only
      ' for inhouse users. Status_toStatus converts the chosen text before it is passed to the
      ' search.
      cmbStat.Items.Clear()
      cmbStat.Items.Add("All")
      cmbStat.Items.Add("Initiated")
      If inhouse Then cmbStat.Items.Add("Converted")
      cmbStat.Items.Add("Quoted")
      cmbStat.Items.Add("Submitted")
      cmbStat.Items.Add("Ordered")
      cmbStat.Items.Add("Glass Started")
      cmbStat.Items.Add("Items Built")
      cmbStat.Items.Add("Ready to Ship")
      cmbStat.Items.Add("Shipped")
      cmbStat.Items.Add("Delivered")
      cmbStat.Items.Add("Cancelled")
      cmbStat.Items.Add("Deleted")
      If inhouse Then cmbStat.Items.Add("Approve $$")
      If inhouse Then cmbStat.Items.Add("$$ Approved")
      If inhouse Then cmbStat.Items.Add("Cancelled after Ordered")

      ' The ticket and BOM price columns are widened only for inhouse users. For other users
      ' loadConfigs puts empty text in both, so the column count stays the same.
      If inhouse Then LV1.Columns(Col.ticket).Width = 65
      If inhouse Then LV1.Columns(Col.bomPrice).Width = 70
   End Sub
   Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
      ' Resets the filters to their defaults before frmLoaded becomes True.
      reset_me()

      Refresh()
      frmLoaded = True
   End Sub

   ''' <summary>
   ''' The last search result, one row per record, indexed by cConfig columns.
   ''' </summary>
   Private configs As String(,)
   Private Sub btnCustomer_Click(sender As Object, e As EventArgs) Handles btnCustomer.Click
      frmCustomer.ShowDialog()
      frmCustomer.Dispose()

      ' frmCustomer leaves its choice in mGlobal.customer. The name goes to the text box and the
      ' code to Tag, which is the value the search uses. The global is then cleared so a later
      ' dialog starts empty.
      tCust.Text = mGlobal.customer(cCust.customer)
      tCust.Tag = mGlobal.customer(cCust.code)
      mGlobal.customer = Nothing

      ' Green on Submit marks filters that have changed since the last search.
      btnSubmit.BackColor = Color.LimeGreen
   End Sub
   Private Sub reset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
      reset_me()
   End Sub
   Private Sub reset_me()
      LV1.Items.Clear()
      tSearch.Text = ""
      tCust.Text = ""
      ' With no customer picked, the user's own account is passed as the first argument of
      ' dbConfigSearch.
      tCust.Tag = MyUser(mUser.account)
      cmbProd.Text = "All"
      cmbStat.Text = "All"
      cmbLoc.Text = "All"
      btnSubmit.BackColor = SystemColors.Control
   End Sub
   Private Sub tSearch_DoubleClick(sender As Object, e As EventArgs) Handles tSearch.DoubleClick
      sender.SelectAll()
   End Sub
   Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
      ' Putting back the form's colour removes the green "filters changed" mark.
      btnSubmit.BackColor = BackColor
      loadConfigs()
   End Sub

   ''' <summary>
   ''' Typing in the search box also marks the filters as changed.
   ''' </summary>
   Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedIndexChanged, cmbProd.SelectedIndexChanged, cmbStat.SelectedIndexChanged, tSearch.TextChanged
      btnSubmit.BackColor = Color.LimeGreen
   End Sub

   Private Sub LV1_ItemMouseHover(sender As Object, e As ListViewItemMouseHoverEventArgs) Handles LV1.ItemMouseHover
      configHoverText(e.Item)
   End Sub
   ''' <summary>
   ''' Builds the tooltip from a fresh dbConfig read each time a row is hovered. Lines are added in
   ''' this order: rush or proposal note, on-hold reason, internal notes split on ":", then callout
   ''' notes split on ";;". Each piece is trimmed, and empty pieces are skipped. For example,
   ''' internal notes "a: b:" give the two lines "a" and "b".
   ''' </summary>
   Private Sub configHoverText(itm As ListViewItem)
      Dim HoverText As String = ""
      Dim config = dbConfig(itm.Text)

      If inhouse Then
         ' Rush code "1" shows the rush reason, and codes "5" or "6" show the proposal notes; both
         ' apply only to inhouse users.
         If config(cConfig.rush) = "1" Then
            HoverText = $"RUSH - {config(cConfig.Rush_reason)}"
         ElseIf config(cConfig.rush) = "5" Or config(cConfig.rush) = "6" Then
            HoverText = $"{config(cConfig.Proposal_Notes)}"
         End If
      End If
      ' The check uses the status text already shown in the row, not the raw code.
      If itm.SubItems(Col.status).Text = "Submitted" And config(cConfig.OnHoldStatus) = "Y" Then
         Dim s As String = $"On Hold - {config(cConfig.OnHoldReason)}"
         If HoverText <> "" Then HoverText &= vbNewLine
         HoverText &= $"{s}"
      End If
      Dim UpdtNotes = config(cConfig.cUpdateNotes)
      Dim updts = Split(UpdtNotes, ":")
      If updts.Length > 0 Then
         For i = 0 To UBound(updts)
            If updts(i) <> "" Then
               ' A line break comes before each piece except a first piece with nothing before it.
               ' Because the test uses i, notes ":x" with an empty tooltip still begin with a
               ' blank line.
               If i > 0 Or HoverText <> "" Then HoverText &= vbNewLine
               HoverText &= $"{updts(i).Trim}"
            End If
         Next
      End If
      Dim calloutNotes = config(cConfig.Callout_Notes)
      Dim updt = Split(calloutNotes, ";;")
      If updt.Length > 0 Then
         For i = 0 To UBound(updt)
            If updt(i) <> "" Then
               If i > 0 Or HoverText <> "" Then HoverText &= vbNewLine
               HoverText &= $"{updt(i).Trim}"
            End If
         Next
      End If
      itm.ToolTipText = HoverText
   End Sub
   ''' <summary>
   ''' Runs the search, turns each result row into a ListViewItem whose sub-items follow Col
   ''' exactly, then replaces the list view's contents. Each branch below adds exactly one sub-item
   ''' per column, so later Col indexes stay lined up.
   ''' </summary>
   Private Sub loadConfigs()
      If Not frmLoaded Then Exit Sub

      ' An empty search box stops the load before any database call.
      If tSearch.Text = "" Then
         MsgBox("Enter a Search value", MsgBoxStyle.Exclamation)
         Exit Sub
      End If

      lblNotice.Text = dbReadControlField("Notice").Replace("||", vbNewLine)

      ' A failed search shows its error and ends the load; a result still Nothing also ends it.
      Try
         ' Passes the customer code from tCust.Tag, the search text, the location and product text
         ' (both "All" by default), and the converted status.
         configs = dbConfigSearch(tCust.Tag, tSearch.Text, cmbLoc.Text, cmbProd.Text, Status_toStatus(cmbStat.Text))
      Catch ex As Exception
         MsgBox(ex.Message, MsgBoxStyle.Exclamation)
         Exit Sub
      End Try

      If configs Is Nothing Then Exit Sub

      ' UBound gives the last row index, one less than the row count, so the count is size + 1.
      Dim size As Integer = UBound(configs)
      Dim itmlist As New List(Of ListViewItem)
      ' Results larger than 500 rows need confirmation. For example, UBound 599 means 600 rows, so
      ' the prompt appears.
      If size + 1 > 500 Then
         Dim mb As MsgBoxResult = MsgBox($"This query contains {size + 1} records{vbNewLine}Do You want to load these results?", MsgBoxStyle.YesNo, "Large Query")
         If mb = MsgBoxResult.No Then Exit Sub
      End If

      For i = 0 To size
         'serial 
         Dim itm As New ListViewItem(configs(i, cConfig.serialNumber))
         With itm
            ' The shown status combines the status code with its status_detail value.
            Dim status = Status_toString(configs(i, cConfig.QE_Status), configs(i, cConfig.status_detail))
            .SubItems.Add(configs(i, cConfig.Qty))
            .SubItems.Add(configs(i, cConfig.product))  'product
            .SubItems.Add(status) 'status
            .SubItems.Add(configs(i, cConfig.QE_Location)) 'loc
            .SubItems.Add(configs(i, cConfig.QE_Team)) 'team
            .SubItems.Add(configs(i, cConfig.customer))  'customer
            .SubItems.Add(configs(i, cConfig.po_number)) 'po_number
            .SubItems.Add(configs(i, cConfig.builder)) 'builder-subdivision-lot
            ' Ticket "0", and any ticket for non-inhouse users, shows as empty text.
            If configs(i, cConfig.Ticket_Number) = "0" Or inhouse = False Then .SubItems.Add("") Else .SubItems.Add(configs(i, cConfig.Ticket_Number)) 'ticket number
            ' The date column shows the shipped date for status 5 or 7, and the revenue date for
            ' status 4. For any other status it is empty.
            If configs(i, cConfig.QE_Status) = 5 Or configs(i, cConfig.QE_Status) = 7 Then
               .SubItems.Add(CDate_(configs(i, cConfig.sdShipDate), dateFormat)) 'shipdate for production
            ElseIf configs(i, cConfig.QE_Status) = 4 Then
               .SubItems.Add(CDate_(configs(i, cConfig.revenueDate), dateFormat)) 'order pass date  or revenue docs
               ' Col.shipdate (10) is the sub-item just added, so a revenue date before today
               ' turns that cell red.
               If castDate(configs(i, cConfig.revenueDate)) < Today Then : itm.SubItems(Col.shipdate).ForeColor = Color.Red : End If
            Else
               .SubItems.Add("")  'shipdate
            End If
            .SubItems.Add(configs(i, cConfig.Sales_Order_Number)) 'sales_order
            .SubItems.Add(configs(i, cConfig.TEMP_ID)) 'tid
            .SubItems.Add(configs(i, cConfig.create_by)) 'created_by
            .SubItems.Add(CDate_(configs(i, cConfig.create_date), dateFormat)) 'created_date
            ' The last-edit columns show Collab_by and its date for status 2. For status 10 they
            ' show Requested_By and Cancel_Date, which are the same cells. In every other case, or
            ' when that name is empty, they show last_edit_by and last_edit_date.
            If configs(i, cConfig.QE_Status) = 2 AndAlso configs(i, cConfig.Collab_by) <> "" Then
               .SubItems.Add(configs(i, cConfig.Collab_by)) 'last_edit_by - Collab_by/by
               .SubItems.Add(CDate_(configs(i, cConfig.Collab_Date), dateFormat)) 'last_maintained_date
            ElseIf configs(i, cConfig.QE_Status) = 10 AndAlso configs(i, cConfig.Requested_By) <> "" Then
               .SubItems.Add(configs(i, cConfig.Requested_By)) 'last_edit_by - requested_By
               .SubItems.Add(CDate_(configs(i, cConfig.Cancel_Date), dateFormat)) 'last_maintained_date
            Else
               .SubItems.Add(configs(i, cConfig.last_edit_by)) 'last_edit_by - modifyby
               .SubItems.Add(CDate_(configs(i, cConfig.last_edit_date), dateFormat)) 'last_maintained_date
            End If
         End With
         ' The BOM price becomes the last column, Col.bomPrice (17); it is empty for non-inhouse
         ' users.
         If inhouse Then itm.SubItems.Add(configs(i, cConfig.bom_price)) Else itm.SubItems.Add("")
         ' Every cell of a submitted record that is on hold is painted OrangeRed.
         If itm.SubItems(Col.status).Text = "Submitted" And configs(i, cConfig.OnHoldStatus) = "Y" Then
            For idx = 0 To itm.SubItems.Count - 1
               itm.SubItems(idx).ForeColor = Color.OrangeRed
            Next
         End If
         ' Inhouse rows ready to order are painted LimeGreen unless the status is 2. The exception
         ' is a row whose column 1 is "Direct Glass", has an empty TEMP_ID and a status other than
         ' 10; that row stays uncoloured.
         If configs(i, cConfig.Ready_to_Order) = "Y" And inhouse AndAlso Not configs(i, cConfig.QE_Status) = 2 Then
            If configs(i, 1) = "Direct Glass" AndAlso configs(i, cConfig.TEMP_ID) = "" AndAlso Not configs(i, cConfig.QE_Status) = 10 Then
            Else : itm.ForeColor = Color.LimeGreen : End If
         End If
         itmlist.Add(itm)
         ' Progress shows every fifth row in the account status field. size is the last index, so
         ' 600 rows end at "Loading 595 of 599". The account text is put back after the loop.
         If i Mod 5 = 0 Then
            Dim s As String = "Loading " & i & " of " & size
            ssAccount.Text = s
            Status1.Refresh()
         End If
         ' Repaints the whole form every 50 rows so it keeps drawing during a long load.
         If i Mod 50 = 0 Then Refresh()
      Next
      LoadList.Clear()
      LoadList.AddRange(itmlist)
      fillListView(LoadList)
      ssAccount.Text = MyUser(mUser.account)
   End Sub

   Private ItemList As New List(Of ListViewItem)
   ''' <summary>
   ''' The rows in the order currently shown. sortColumn reorders it in place and btnExpBom_Click
   ''' exports it.
   ''' </summary>
   Private LoadList As New List(Of ListViewItem)

   Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
      Dim il As New ImageList()
      ' The list view takes its row height from the image height; a 1-pixel width keeps the image
      ' from taking space.
      il.ImageSize = New Size(1, ht)
      lv.SmallImageList = il
   End Sub
   ''' <summary>
   ''' Shows the list in LV1 with its shaded rows.
   ''' </summary>
   Private Sub fillListView(list As List(Of ListViewItem))
      ' The list passed in becomes LoadList itself; loadConfigs passes LoadList, so the reference
      ' does not change.
      LoadList = list
      colorEveryOther()
   End Sub
   ''' <summary>
   ''' Rebuilds LV1 from LoadList. Rows whose index is a multiple of 3 (0, 3, 6, ...) get a light
   ''' blue background, and LimeGreen text on those rows becomes ForestGreen.
   ''' UseItemStyleForSubItems is set to False so each cell's own colours show.
   ''' </summary>
   Private Sub colorEveryOther()
      LV1.Items.Clear()
      LV1.Items.AddRange(LoadList.ToArray)
      For i = 0 To LV1.Items.Count - 1
         If i Mod 3 = 0 Then
            For j = 0 To LV1.Items(i).SubItems.Count - 1
               LV1.Items(i).SubItems(j).BackColor = Color.LightSkyBlue
               If LV1.Items(i).SubItems(j).ForeColor = Color.LimeGreen Then
                  LV1.Items(i).SubItems(j).ForeColor = Color.ForestGreen
               End If
            Next
         Else
            For j = 0 To LV1.Items(i).SubItems.Count - 1
               LV1.Items(i).SubItems(j).BackColor = Color.White
            Next
         End If
         LV1.Items(i).UseItemStyleForSubItems = False
      Next
   End Sub
   Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
      ' Opens the first selected row's serial number.
      If LV1.SelectedItems.Count > 0 Then viewItem(LV1.SelectedItems(0).Text)
   End Sub
   ''' <summary>
   ''' After the configuration is opened, the search runs again so the list reflects any changes.
   ''' loadConfigs warns if the search box has been emptied.
   ''' </summary>
   Public Sub viewItem(number As String)
      openConfiguration(number)
      SerialNum = 0
      mGlobal.customer = Nothing

      loadConfigs()
   End Sub
   Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
      If e.Button = Windows.Forms.MouseButtons.Right Then
         ' The hit is kept so Copy Cell knows which cell was right-clicked.
         hit = LV1.HitTest(e.Location)
         Popup.Show(sender, e.Location)
      End If
   End Sub
   Private hit As ListViewHitTestInfo
   ''' <summary>
   ''' Index of the column currently carrying the sort marker.
   ''' </summary>
   Private lastCol As Integer = 0
   ''' <summary>
   ''' 1 means ascending and -1 descending. Because it starts at -1, a first click on column 0
   ''' toggles to ascending, and a click on any other column also starts ascending.
   ''' </summary>
   Private asc As Integer = -1

   Private Sub listView1_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
      Call sortColumn(e.Column, True)
      Call colorEveryOther()
   End Sub
   ''' <summary>
   ''' A selection sort. Each pass scans what remains of LoadList for the smallest value (ascending)
   ''' or the largest, moves it to itms and removes it. The strict comparisons keep equal rows in
   ''' their earlier order. Date columns compare with CDate, serials with CInt, and others as
   ''' strings; so serials "10", "9", "100" sort as 9, 10, 100 rather than in text order. The toggle
   ''' flag decides whether a repeat sort flips the direction.
   ''' </summary>
   Private Sub sortColumn(column As Integer, toggle As Boolean)
      Const ascText = "^ "
      Const descText = "v "
      If lastCol = column Then
         LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(ascText, "").Replace(descText, "")
         If toggle Then asc *= -1
      Else
         LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(ascText, "").Replace(descText, "")
         If toggle Then asc = 1
      End If
      ' The header shows "v " while asc is 1 and "^ " while it is -1. The old marker is stripped
      ' first, so markers never stack.
      If asc > 0 Then LV1.Columns(column).Text = descText & LV1.Columns(column).Text
      If asc < 0 Then LV1.Columns(column).Text = ascText & LV1.Columns(column).Text

      Dim cnt = LoadList.Count
      ' With no rows, cnt - 1 is -1, giving an empty array, and both loops are skipped.
      Dim itms(cnt - 1) As ListViewItem
      For i = 0 To cnt - 1
         Dim loopCount = LoadList.Count
         Dim p = 0
         For x = 1 To loopCount - 1
            If column = Col.createDt Or column = Col.lastDt Then
               If asc = 1 Then
                  If CDate(LoadList(x).SubItems(column).Text).CompareTo(CDate(LoadList(p).SubItems(column).Text)) < 0 Then
                     p = x
                  End If
               Else
                  If CDate(LoadList(x).SubItems(column).Text).CompareTo(CDate(LoadList(p).SubItems(column).Text)) > 0 Then
                     p = x
                  End If
               End If
            Else
               If column = Col.serial Then
                  If asc = 1 Then
                     If CInt(LoadList(x).SubItems(column).Text).CompareTo(CInt(LoadList(p).SubItems(column).Text)) < 0 Then
                        p = x
                     End If
                  Else
                     If CInt(LoadList(x).SubItems(column).Text).CompareTo(CInt(LoadList(p).SubItems(column).Text)) > 0 Then
                        p = x
                     End If
                  End If
               Else
                  If asc = 1 Then
                     If LoadList(x).SubItems(column).Text.CompareTo(LoadList(p).SubItems(column).Text) < 0 Then
                        p = x
                     End If
                  Else
                     If LoadList(x).SubItems(column).Text.CompareTo(LoadList(p).SubItems(column).Text) > 0 Then
                        p = x
                     End If
                  End If
               End If
            End If
         Next
         Dim val As ListViewItem
         val = LoadList(p)
         itms(i) = val
         ' Remove matches the chosen item by reference, so only that row leaves the pool.
         LoadList.Remove(itms(i))
      Next

      LoadList.Clear()
      LoadList.AddRange(itms)

      lastCol = column
   End Sub
   Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
      ' SubItem is Nothing when the right-click did not land on a cell.
      If hit.SubItem Is Nothing Then Exit Sub
      Clipboard.SetText($"{hit.SubItem.Text} ")
      If ProgrammerMe() Then Beep()
   End Sub
   Private Sub mnuSearch_Click(sender As Object, e As EventArgs) Handles Search_Help.DoubleClick
      ' The help document path is relative to the url setting.
      Dim file As String = url & "Documents/SearchFeature.pdf"
      openLink(file)
   End Sub
   Private Sub rush_HelpIcon_MouseEnter(sender As Object, e As EventArgs) Handles Search_Help.MouseEnter
      Search_Help.Image = My.Resources.Question_on
   End Sub
   Private Sub rush_HelpIcon_MouseLeave(sender As Object, e As EventArgs) Handles Search_Help.MouseLeave
      Search_Help.Image = My.Resources.Question
   End Sub

   Private Sub btnExpBom_Click(sender As Object, e As EventArgs) Handles btnExpBom.Click
      Dim startup As String = "Search Report"
      Dim header As String = ""

      ' Rows come from LoadList, so the export follows the current sort. An empty list gives zero
      ' data rows.
      Dim data(LoadList.Count - 1, LV1.Columns.Count - 1) As String
      ' The header is the column texts, so it carries any sort marker.
      For j = 0 To LV1.Columns.Count - 1
         If j > 0 Then header &= ","
         header &= LV1.Columns(j).Text
      Next
      For i = 0 To LoadList.Count - 1
         For j = 0 To LV1.Columns.Count - 1
            ' Column 0 is the item's own Text, which is the serial; the other columns come from
            ' the sub-items.
            If j = 0 Then data(i, j) = LoadList(i).Text
            If j > 0 Then data(i, j) = LoadList(i).SubItems(j).Text
         Next
      Next

      writeCSV(startup, header, data, True, False)
   End Sub

End Class
