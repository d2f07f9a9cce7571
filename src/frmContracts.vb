''' <summary>
''' Shows customer contracts from dbGetContracts in LV1, narrowed by the filter boxes and the
''' hide-inactive check. Opening a row or adding one shows the edit panel pnl, whose Tag holds the
''' contract id, or "" for a new contract. LoadList is the shared working list: loadListview fills
''' it, the filters replace it, sortColumn reorders it, and colorEveryOther copies it into LV1.
''' While a contract is edited, validateOverlap blocks saving when its opening range overlaps
''' another contract of the same customer and size. SaveChanges inserts or updates the contract,
''' logs each changed field against the value kept in the control's Tag, and reloads the list.
''' </summary>
Public Class frmContracts
    ''' <summary>
    ''' When set before the form loads, this fixes the customer filter to this name and disables the
    ''' filter box.
    ''' </summary>
    Public custName As String
    ''' <summary>
    ''' Rows are contracts; columns follow the database order named in lblContracts_DoubleClick: 0
    ''' id, 1 Cust#, 2 Customer, 4 Description, 5 Door, up to 21 OOS.
    ''' </summary>
    Private contracts(,) As String

    ''' <summary>
    ''' Positions of subitems in an LV1 row, not columns of the contracts array; custn 0 is the item
    ''' text. Filters, sortColumn and the delete log index rows with these values.
    ''' </summary>
    Public Enum Col
        custn
        cust
        desc
        door
        open
        rtn
        height
        color
        glass
        price
        created
        active
        range
        RIP
        OOS
    End Enum
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab except in txtNote, where it must still insert a line break;
        ' note_toDB later stores those breaks as "||".
        If e.KeyCode = Keys.Enter AndAlso sender.activeControl.name <> ("txtNote") Then
            SelectNextControl(ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.F1 Then
            frmHelpSearch.Show()
        End If
    End Sub
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then BackColor = DevColor
        ' The stored string is converted to Boolean. Setting Checked, like setting fCust.Text
        ' below, raises the change handlers, so the list can be loaded more than once during Load.
        fActive.Checked = readReg("Contract_Hide_Disabled", "True")
        ' Fills cmbConfig before any contract is opened, so viewItem can set cmbConfig.Text to a
        ' known entry.
        loadConfigTypes()
        setLV_row_Height(LV1, 23)
        If custName <> "" Then
            fCust.Text = custName
            fCust.Enabled = False
        End If
        loadListview()
    End Sub
    Private Sub loadConfigTypes()
        cmbConfig.Items.Clear()
        ' Column 1 is the config type text shown in the combo; the types report labels column 0 as
        ' ID.
        Dim ct(,) As String = dbContractTypes()
        For i As Integer = 0 To UBound(ct)
            cmbConfig.Items.Add(ct(i, 1))
        Next
    End Sub
    Private ItemList As New List(Of ListViewItem)
    ''' <summary>
    ''' Working list of rows currently shown, after filtering and sorting.
    ''' </summary>
    Private LoadList As New List(Of ListViewItem)
    Private Sub loadListview()
        ' Re-reads every contract from the database, so each filter keystroke causes a fresh
        ' query.
        contracts = dbGetContracts()
        Dim List As New List(Of ListViewItem)
        For i As Integer = 0 To UBound(contracts, 1)
            ' Item text is column 1, the customer number; Tag keeps the id in column 0, which
            ' viewItem, mnuDelete and loadChanges use.
            Dim itm As New ListViewItem(contracts(i, Col.cust))
            With itm
                ' Starts as the id; loadChanges replaces it with the change history when the row
                ' is hovered.
                itm.ToolTipText = contracts(i, 0) 'id
                itm.Tag = contracts(i, 0) 'id
                .SubItems.Add(contracts(i, 2)) 'customer
                .SubItems.Add(contracts(i, 4)) 'desc, config type
                .SubItems.Add(dbl(contracts(i, 5))) 'door
                .SubItems.Add(dbl(contracts(i, 6))) 'opening
                .SubItems.Add(dbl(contracts(i, 7))) 'return 
                .SubItems.Add(dbl(contracts(i, 8))) 'height
                .SubItems.Add(contracts(i, 9)) 'color
                .SubItems.Add(contracts(i, 10)) 'glass
                .SubItems.Add(contracts(i, 13)) 'price
                .SubItems.Add(CDate(contracts(i, 14)).ToShortDateString) 'created
                ' Column 16 holds 0 for inactive, and filterInactive hides the "N" rows.
                .SubItems.Add(IIf(contracts(i, 16) = 0, "N", "Y")) 'active
                ' Columns 17 and 18 are the low and high opening bounds; validateOverlap reads the
                ' same two columns.
                .SubItems.Add(String.Format("Data Entry Range {0} to {1}", Frac(contracts(i, 17)), Frac(contracts(i, 18)))) 'range
                .SubItems.Add(contracts(i, 19)) 'note
                .SubItems.Add(dbl(contracts(i, 20))) 'rip
                .SubItems.Add(dbl(contracts(i, 21))) 'oos
            End With
            List.Add(itm)

        Next
        LoadList.Clear()
        LoadList.AddRange(List)

        ' Each filter works on the result of the one before, so all conditions must match.
        applyFilters()

        ' sortColumn is not called here, so a reload shows rows in database order even though the
        ' header still shows the last sort marker.
        fillListView(LoadList)
    End Sub
    Private Sub applyFilters()
        filterField(fCust, Col.cust)
        filterField(fDesc, Col.desc)
        filterField(fColor, Col.color)
        filterField(fDoor, Col.door)
        filterField(fOpen, Col.open)
        filterField(fHeight, Col.height)
        filterInactive()
    End Sub
    Private Sub filterField(tbox As TextBox, colIndex As Integer)
        ' An empty box leaves LoadList as it is.
        If tbox.Text = "" Then Exit Sub
        Dim list As New List(Of ListViewItem)
        For Each itm As ListViewItem In LoadList
            ' "||" separates alternatives: "white||bronze" keeps rows whose column contains either
            ' term, case-insensitive. Each term is trimmed and empty terms are skipped.
            For Each val As String In Split(tbox.Text.ToLower.Trim, "||")
                If val <> "" Then
                    ' Substring match, so "3" in the door box keeps doors of 30 and 36.
                    If itm.SubItems(colIndex).Text.ToLower.Contains(val.Trim) Then
                        ' A row matching two terms is added only once.
                        If Not list.Contains(itm) Then list.Add(itm)
                    End If
                End If
            Next
        Next
        ' The filtered copy replaces LoadList rather than removing items from it.
        LoadList = list
    End Sub
    Private Sub filterInactive()
        If fActive.Checked Then
            Dim newList As New List(Of ListViewItem)
            For Each itm As ListViewItem In LoadList
                ' Rows marked "N" are dropped only while the box is checked.
                If itm.SubItems(Col.active).Text <> "N" Then newList.Add(itm)
            Next
            LoadList = newList
        End If
    End Sub
    ''' <summary>
    ''' Any filter change reloads from the database and reapplies every filter.
    ''' fActive.CheckedChanged also runs active_TextChanged.
    ''' </summary>
    Private Sub filter_TextChanged(sender As Object, e As EventArgs) Handles fCust.TextChanged, fOpen.TextChanged, fDoor.TextChanged, fHeight.TextChanged, fDesc.TextChanged, fColor.TextChanged, fActive.CheckedChanged
        loadListview()
    End Sub
    Private Sub active_TextChanged(sender As Object, e As EventArgs) Handles fActive.CheckedChanged
        ' Saves the choice that frm_Load reads back.
        writeReg("Contract_Hide_Disabled", fActive.Checked)

    End Sub
    Private Sub btnCustomer_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' The picker's result is read from the shared customer array: index 1 is the name, index 0
        ' the id. The array is cleared afterwards.
        frmCustomer.special = -1
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        tCust.Text = customer(1)
        tCust.Tag = customer(0)
        customer = Nothing
        ' A new customer changes which contracts can overlap, so the check is rerun.
        validateOverlap()
    End Sub
    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        viewItem()
    End Sub
    ''' <summary>
    ''' Not is bitwise on an Integer: Not -1 is 0 (False) and Not 0 is -1 (True). Callers pass -1 to
    ''' lock the list while the panel is open and 0 to unlock it.
    ''' </summary>
    Private Sub lockForm(ByVal lock As Integer)
        pnl1.Enabled = Not lock
        LV1.Enabled = Not lock
    End Sub
    ''' <summary>
    ''' True while viewItem fills the fields, so the TextChanged handlers do not run validateOverlap
    ''' against half-loaded values.
    ''' </summary>
    Private cLoading As Boolean
    Sub viewItem()
        If LV1.SelectedItems.Count > 0 Then
            pnl.Visible = True
            pnl.Tag = LV1.SelectedItems(0).Tag
            cLoading = True
            ' Fetches this one contract by id. The row uses the same column positions as the full
            ' list.
            Dim cont() As String = dbGetContracts(CInt(pnl.Tag))
            cmbConfig.Text = cont(4)
            tCust.Tag = cont(1)
            tCust.Text = cont(2)
            tDoor.Text = dbl(cont(5))
            tOpen.Text = dbl(cont(6))
            tRtn.Text = dbl(cont(7))
            tHeight.Text = dbl(cont(8))
            cmbColor.Text = cont(9)
            cmbGlass.Text = cont(10)
            tPlus.Text = dbl(cont(11))
            ' Tags keep the loaded values so SaveChanges can log what changed; this is also done
            ' for price, the inactive check and the upcharges.
            tPlus.Tag = tPlus.Text
            tMinus.Text = dbl(cont(12))
            tMinus.Tag = tMinus.Text
            tPrice.Text = dbl(cont(13))
            tPrice.Tag = tPrice.Text
            ' The database stores 1 for active, so the Inactive box is the inverse of column 16.
            ckInactive.Checked = cont(16) = "0"
            ckInactive.Tag = ckInactive.Checked
            txtNote.Text = note_toText(cont(19))
            ' In columns 20 and 21, -1 means the upcharge is not allowed.
            Set_Upcharge(cont(20), ckRIP, txtRip)
            Set_Upcharge(cont(21), ckOOS, txtOos)
            ' An existing contract keeps the fields that identify it; only price, range, inactive,
            ' note and upcharges stay editable.
            lockSelectedContract()
            btnSave.Enabled = True
        End If
        ' Cleared even when nothing was selected, so the overlap check below runs once on the
        ' fully loaded values.
        cLoading = False
        validateOverlap()
        lockForm(-1)
    End Sub
    ''' <summary>
    ''' Reverses note_toDB: stored "||" markers become line breaks again.
    ''' </summary>
    Private Function note_toText(ByVal val As String) As String
        If val.Contains("||") Then
            Return val.Replace("||", vbCrLf)
        Else
            Return val
        End If
    End Function

    Private Sub Set_Upcharge(ByVal val As String, ByVal ck As CheckBox, ByVal tx As cTwoDecmBox)
        ' -1 leaves the box unchecked and disabled. Any other value, including 0 for a free
        ' upcharge, checks it and enables the box.
        ck.Checked = Not dbl(val) = -1
        tx.Enabled = Not dbl(val) = -1
        tx.Text = dbl(val)
        tx.Tag = dbl(val)

    End Sub
    Private Sub cmbConfig_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConfig.SelectedIndexChanged
        ' Configurations without a return hide the field and clear it, so collectData stores 0 and
        ' validContract does not ask for it.
        If ContractHasReturn(cmbConfig.Text) Then
            lRtn.Visible = True
            tRtn.Visible = True
        Else
            lRtn.Visible = False
            tRtn.Visible = False
            tRtn.Text = ""
        End If
    End Sub
    Private Sub tDoor_TextChanged(sender As Object, e As EventArgs) Handles tDoor.TextChanged
        ' Only for a new contract (pnl.Tag "") of a stand-alone type does the opening follow the
        ' door size as it is typed.
        If (pnl.Tag = "") And (isStandAloneContract(cmbConfig.Text)) Then
            tOpen.Text = tDoor.Text
        End If
    End Sub
    Private Sub tOpen_TextChanged(sender As Object, e As EventArgs) Handles tOpen.TextChanged, tMinus.TextChanged, tPlus.TextChanged, tRtn.TextChanged
        ' The range is opening minus tMinus to opening plus tPlus. For example, opening 36 with
        ' minus 0.5 and plus 1 gives 35.5 to 37.
        lblMsg.Text = String.Format("Opening Data Entry allowed from {0} to {1}{2}", Frac(dbl(tOpen.Text) - dbl(tMinus.Text)), Frac(dbl(tOpen.Text) + dbl(tPlus.Text)), vbCrLf)
        ' The return line uses the same tolerances and appears only when a return above 0 is
        ' entered.
        If dbl(tRtn.Text) > 0 Then lblMsg.Text &= String.Format("Return Data Entry allowed from {0} to {1}", Frac(dbl(tRtn.Text) - dbl(tMinus.Text)), Frac(dbl(tRtn.Text) + dbl(tPlus.Text)))
        validateOverlap()
    End Sub

    Private Sub ckRIP_CheckedChanged(sender As Object, e As EventArgs) Handles ckRIP.CheckedChanged
        If ckRIP.Checked Then
            txtRip.Text = ""
            txtRip.Enabled = True
            txtRip.Focus()
        Else
            ' Unchecking stores the -1 "not allowed" marker; checking clears the box so an amount
            ' can be typed.
            txtRip.Text = -1
            txtRip.Enabled = False
        End If
    End Sub

    Private Sub ckOOS_CheckedChanged(sender As Object, e As EventArgs) Handles ckOOS.CheckedChanged
        If ckOOS.Checked Then
            txtOos.Text = ""
            txtOos.Enabled = True
            txtOos.Focus()
        Else
            txtOos.Text = -1
            txtOos.Enabled = False
        End If
    End Sub
    Private Sub validateOverlap()
        ' Skipped while a contract is loading and until a customer is chosen.
        If cLoading Then Exit Sub
        If tCust.Tag = "" Then Exit Sub
        '   Overlaps
        Dim min = dbl(tOpen.Text) - dbl(tMinus.Text)
        Dim max = dbl(tOpen.Text) + dbl(tPlus.Text)
        Dim tp As String = ContractUnit_toType(cmbConfig.Text)
        ' Returns existing contracts for this customer with the same type, door, return, height,
        ' color and glass. Only their opening ranges are compared below.
        Dim olap(,) As Object = dbGetContracts(CInt(tCust.Tag), CInt(tp), dbl(tDoor.Text), dbl(tRtn.Text), dbl(tHeight.Text), cmbColor.Text, cmbGlass.Text)
        For i As Integer = 0 To UBound(olap, 1)
            ' The contract being edited is skipped. A new contract has pnl.Tag "", so every match
            ' counts.
            If olap(i, 0) <> pnl.Tag Then
                Dim rangeMin = dbl(olap(i, 17))
                Dim rangeMax = dbl(olap(i, 18))
                ' Two ranges overlap when each starts at or below the other's end. New 35.5–37
                ' against an existing 37–38.5 gives 35.5 <= 38.5 and 37 <= 37, so touching ends
                ' already block saving.
                If min <= rangeMax = True Then
                    If rangeMin <= max = True Then
                        Dim rangeTxt = String.Format("Range {0} to {1}", Frac(olap(i, 17)), Frac(olap(i, 18)))
                        lblOverlap.Text = String.Format("Values overlap an existing Contract w\ {0}", rangeTxt)
                        btnSave.Enabled = False
                        ' The first conflict found is the one reported.
                        Exit Sub
                    End If
                End If
            End If
        Next

        ' No conflict was found, so the message is cleared and saving is allowed again.
        lblOverlap.Text = ""
        btnSave.Enabled = True
    End Sub
    Private Sub lockSelectedContract()
        ' A locked existing contract can still serve as the template for a copy.
        btnCopy.Enabled = True 'allow to copy 
        btnSelect.Enabled = False
        cmbConfig.Enabled = False
        tDoor.Enabled = False
        tOpen.Enabled = False
        tRtn.Enabled = False
        tHeight.Enabled = False
        cmbColor.Enabled = False
        cmbGlass.Enabled = False
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        addNewContract()
    End Sub

    Private Sub addNewContract()
        pnl.Visible = True
        ' "" marks the panel as a new contract for SaveChanges, tDoor_TextChanged and
        ' validateOverlap.
        pnl.Tag = ""
        btnCopy.Enabled = False
        btnSelect.Enabled = True
        tCust.Tag = ""
        tCust.Text = ""
        cmbConfig.Enabled = True
        ' Clearing the selection raises cmbConfig_SelectedIndexChanged, which hides and clears the
        ' return field.
        cmbConfig.SelectedIndex = -1
        tDoor.Enabled = True
        tDoor.Text = ""
        tOpen.Enabled = True
        tOpen.Text = ""
        tRtn.Enabled = True
        tRtn.Text = ""
        tHeight.Enabled = True
        tHeight.Text = ""
        cmbColor.Enabled = True
        cmbColor.SelectedIndex = -1
        cmbGlass.Enabled = True
        cmbGlass.SelectedIndex = -1
        tPlus.Enabled = True
        tPlus.Text = ""
        tMinus.Enabled = True
        tMinus.Text = ""
        btnSave.Enabled = True
        tPrice.Text = ""
        ckInactive.Checked = False
        lockForm(-1)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Discards edits: nothing is written, the id is cleared and the list is unlocked.
        pnl.Visible = False
        pnl.Tag = ""
        lblOverlap.Text = ""
        lockForm(0)
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveChanges()
    End Sub
    Private Sub SaveChanges()
        If validContract() Then
            ' An empty id means insert; otherwise the loaded contract is updated.
            If pnl.Tag = "" Then
                Try
                    Dim retId As String = dbInsertContractPrice(collectData)
                    logScan("170", String.Format("Customer {0}", tCust.Tag), String.Format("Contract {0} Added: {1} - {2}/{3} ${4}", retId, cmbConfig.Text, cmbColor.Text, cmbGlass.Text, tPrice.Text))
                Catch ex As Exception
                    ' Any exception from the insert or its log call shows this duplicate message.
                    MsgBox("Contract Not Saved. A contract with these conditions already exist")
                End Try
            Else
                dbUpdateContractPrice(collectData)
                ' Each changed field is logged as its own entry, comparing the Tag kept at load
                ' time with the current value.
                If tPrice.Tag <> tPrice.Text Then logScan("170", String.Format("Customer {0}", tCust.Tag), String.Format("Contract {0} Price Changed from ${1} to ${2}", pnl.Tag, tPrice.Tag, tPrice.Text))
                If ckInactive.Tag <> ckInactive.Checked Then logScan("170", String.Format("Customer {0}", tCust.Tag), String.Format("Contract {0} Inactive flag Changed from {1} to {2}", pnl.Tag, ckInactive.Tag, ckInactive.Checked))
                If (tPlus.Tag <> tPlus.Text) Or (tMinus.Tag <> tMinus.Text) Then logScan("170", String.Format("Customer {0}", tCust.Tag), String.Format("Contract {0} Range Changed {1}", pnl.Tag, before_afterRange))
                If txtRip.Tag <> txtRip.Text Then logScan("170", String.Format("Customer {0}", tCust.Tag), String.Format("Contract {0} RIP Charge Changed {1}", pnl.Tag, UpchargeChange(txtRip)))
                If txtOos.Tag <> txtOos.Text Then logScan("170", String.Format("Customer {0}", tCust.Tag), String.Format("Contract {0} OOS Charge Changed {1}", pnl.Tag, UpchargeChange(txtOos)))
                ' Saved values become the new baseline, so a second save does not log the same
                ' change again.
                tPrice.Tag = tPrice.Text
                ckInactive.Tag = ckInactive.Checked
                tPlus.Tag = tPlus.Text
                tMinus.Tag = tMinus.Text
                txtRip.Tag = txtRip.Text
                txtOos.Tag = txtOos.Text
            End If
            btnSave.Enabled = False
            ' The panel stays open with the key fields locked, and the list is reloaded to show
            ' the saved row.
            lockSelectedContract()
            loadListview()
        End If
    End Sub
    Private Function before_afterRange() As String
        ' Before uses the old tolerances from the Tags and after uses the current text. Both use
        ' the same opening, which is locked when editing. Opening 36 with old ±0.5 and new plus 1
        ' gives "from 35.5 - 36.5 to 35.5 - 37" before Frac formatting.
        Dim bfr = String.Format("{0} - {1}", Frac(dbl(tOpen.Text) - dbl(tMinus.Tag)), Frac(dbl(tOpen.Text) + dbl(tPlus.Tag)))
        Dim aft = String.Format("{0} - {1}", Frac(dbl(tOpen.Text) - dbl(tMinus.Text)), Frac(dbl(tOpen.Text) + dbl(tPlus.Text)))
        Return String.Format("from {0} to {1}", bfr, aft)

    End Function
    Private Function UpchargeChange(ByVal box As cTwoDecmBox)
        Dim bfr = String.Format("${0}", box.Tag)
        ' -1 is shown as "Disallowed"; any other value is shown as a dollar amount.
        If box.Tag = "-1" Then bfr = "Disallowed"
        Dim aft = String.Format("${0}", box.Text)
        If box.Text = "-1" Then aft = "Disallowed"
        Return String.Format("from {0} to {1}", bfr, aft)

    End Function
    Private Function note_toDB(ByVal val As String)
        If val.Contains(vbCrLf) Then
            Return val.Replace(vbCrLf, "||")
        Else
            Return val
        End If
    End Function
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        ' Clearing the id turns the loaded contract into a new one that keeps all its values.
        ' After the next field change, validateOverlap counts the source contract as a conflict
        ' until the copy's size, color, glass or range no longer overlaps it.
        pnl.Tag = ""
        btnSelect.Enabled = True
        cmbConfig.Enabled = True
        tDoor.Enabled = True
        tOpen.Enabled = True
        tRtn.Enabled = True
        tHeight.Enabled = True
        cmbColor.Enabled = True
        cmbGlass.Enabled = True
        tPlus.Enabled = True
        tMinus.Enabled = True
        btnSave.Enabled = True
        tDoor.Focus()
    End Sub
    ''' <summary>
    ''' Returns -1 when valid and 0 otherwise; If treats any non-zero value as True. Checks run in
    ''' order and stop at the first failure with its message.
    ''' </summary>
    Private Function validContract() As Integer
        If tCust.Text = "" Then MsgBox("Select Customer") : Return 0
        If cmbConfig.Text = "" Then MsgBox("Select Config Type") : Return 0
        If dbl(tDoor.Text) = 0 Then MsgBox("Enter Door Size") : Return 0
        If dbl(tOpen.Text) = 0 Then MsgBox("Enter Opening") : Return 0
        ' The return is required only when the chosen config type shows it.
        If tRtn.Visible = True And dbl(tRtn.Text) = 0 Then MsgBox("Enter Return Opening") : Return 0
        If dbl(tHeight.Text) = 0 Then MsgBox("Enter Height") : Return 0
        If cmbColor.Text = "" Then MsgBox("Enter Color") : Return 0
        If cmbGlass.Text = "" Then MsgBox("Enter Glass") : Return 0
        If dbl(tPrice.Text) = 0 Then MsgBox("Enter Price") : Return 0
        ' A 0 upcharge needs confirmation as free; -1 (not allowed) passes without a prompt.
        If dbl(txtRip.Text) = 0 Then
            If MsgBox("Allow RIP for Free ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return 0
            End If
        End If
        If dbl(txtOos.Text) = 0 Then
            If MsgBox("Allow OOS for Free ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return 0
            End If
        End If
        Return -1
    End Function
    Private Function collectData() As String()
        ' Slots follow the database column positions. Slots not set here, such as 2, 4, 14, 17 and
        ' 18, stay Nothing.
        Dim record(22) As String
        record(0) = pnl.Tag
        record(1) = tCust.Tag
        record(3) = ContractUnit_toType(cmbConfig.Text)
        record(19) = note_toDB(txtNote.Text)
        record(5) = dbl(tDoor.Text)
        record(6) = dbl(tOpen.Text)
        record(7) = dbl(tRtn.Text)
        record(8) = dbl(tHeight.Text)
        record(9) = cmbColor.Text
        record(10) = cmbGlass.Text
        record(11) = dbl(tPlus.Text)
        record(12) = dbl(tMinus.Text)
        record(13) = dbl(tPrice.Text)
        ' Inverse of viewItem: a checked Inactive box is stored as 0.
        record(16) = IIf(ckInactive.Checked, 0, 1)
        record(20) = dbl(txtRip.Text)
        record(21) = dbl(txtOos.Text)
        Return record
    End Function
    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If LV1.SelectedItems.Count > 0 Then
            ' The log text is built from this row's cells before the reload removes the row from
            ' the list.
            Dim itm = LV1.SelectedItems(0)
            If MsgBox(String.Format("Are you sure you want to Delete Contract {0}", itm.Tag), MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
                dbDeleteContract(itm.Tag)
                Dim logItm As String = String.Format("Contract {0} Deleted: ", itm.Tag)
                logItm &= String.Format("{0} - {1}/{2} ", itm.SubItems(Col.desc).Text, itm.SubItems(Col.color).Text, itm.SubItems(Col.glass).Text)
                logItm &= String.Format("${0}", itm.SubItems(Col.price).Text)
                ' The customer comes from Col.custn, the item text, which holds the customer
                ' number.
                logScan("170", String.Format("Customer {0}", itm.SubItems(Col.custn).Text), logItm)
                loadListview()
            End If
        End If
    End Sub
    Private Sub LV1_ItemMouseHover(sender As Object, e As ListViewItemMouseHoverEventArgs) Handles LV1.ItemMouseHover
        loadChanges(e.Item)
    End Sub
    Private Sub loadChanges(ByVal itm As ListViewItem)
        ' Queries the log on every hover, so the tooltip shows current history.
        Dim recs(,) As String = dbContractChangesFromLog(itm.Tag)
        Dim msg As String = String.Format("ID {0}", itm.Tag)
        ' For a two-dimensional array, Length counts all elements, so 0 means no log rows.
        If recs.Length > 0 Then
            msg &= " Changes:"
            For i As Integer = 0 To UBound(recs)
                If i > 0 Then msg &= String.Format("{0}", vbCrLf)
                ' Each entry shows column 0, then column 1 with the "Contract id " prefix removed,
                ' then column 2. The per-contract report labels these Date/time, Event and Changed
                ' By.
                msg &= String.Format("{0}{1}{2}{3}{4}{5}", vbCrLf, recs(i, 0), vbCrLf, recs(i, 1).Replace(String.Format("Contract {0} ", itm.Tag), ""), vbCrLf, recs(i, 2))
            Next
        End If
        itm.ToolTipText = msg
    End Sub

    ''' <summary>
    ''' Kept from the right-click so mnuCopyCell knows which cell was under the mouse.
    ''' </summary>
    Private hit As ListViewHitTestInfo
    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub
    ''' <summary>
    ''' 1 means ascending and -1 descending; lastCol is the column that carries the header marker.
    ''' </summary>
    Private asc As Integer = 1
    Private lastCol As Integer = 0

    Private Sub listView1_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column, True)
        ' Sorting only reorders LoadList; colorEveryOther puts it back into LV1.
        colorEveryOther()
    End Sub

    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        ' ListView row height follows the small image height, so a blank 1-pixel-wide list of
        ' height ht sets the rows to ht pixels.
        Dim imgList As New ImageList()
        imgList.ImageSize = New Size(1, ht)
        lv.SmallImageList = imgList
    End Sub

    ''' <summary>
    ''' Rows 0, 3, 6 and so on are shaded, not every other row. This also refills LV1 from LoadList,
    ''' which shows the new sort order.
    ''' </summary>
    ''' <summary>
    ''' Shows the list in LV1 with its shaded rows.
    ''' </summary>
    Private Sub fillListView(list As List(Of ListViewItem))
        ' colorEveryOther reads LoadList, so the list to show must be stored there first.
        LoadList = list
        colorEveryOther()
    End Sub
    Private Sub colorEveryOther()
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        For i As Integer = 0 To LV1.Items.Count - 1
            ' Index 0, 3, 6 and so on are shaded; the rest are set to white, so rows keep no
            ' colour from an earlier pass.
            If i Mod 3 = 0 Then
                For x = 0 To LV1.Items(i).SubItems.Count - 1
                    LV1.Items(i).SubItems(x).BackColor = Color.LightSkyBlue
                Next
            Else
                For x = 0 To LV1.Items(i).SubItems.Count - 1
                    LV1.Items(i).SubItems(x).BackColor = Color.White
                Next
            End If
            ' Without this, the row style overrides the per-cell back colours set above.
            LV1.Items(i).UseItemStyleForSubItems = False
        Next

    End Sub

    ''' <summary>
    ''' Selection sort: each pass finds the lowest (or highest) remaining item in LoadList, moves it
    ''' into SortArray and removes it. On ties the earlier item wins.
    ''' </summary>
    Private Sub sortColumn(column As Integer, toggle As Boolean)
        Dim ch As String = "^ "
        Dim cv As String = "v "

        ' Clicking the same column again flips the direction; a different column clears the old
        ' marker and starts ascending.
        If lastCol = column Then
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(ch, "").Replace(cv, "")
            If toggle Then asc *= -1

        Else

            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(ch, "").Replace(cv, "")
            If toggle Then asc = 1
        End If

        If asc > 0 Then
            ' "v " marks ascending and "^ " descending; both are stripped above before the new
            ' marker is added.
            LV1.Columns(column).Text = cv & LV1.Columns(column).Text
        End If
        If asc < 0 Then
            LV1.Columns(column).Text = ch & LV1.Columns(column).Text
        End If

        Dim numItems As Integer = LoadList.Count
        ' An empty list gives a zero-length array, and none of the loops run.
        Dim SortArray(numItems - 1) As ListViewItem
        For i As Integer = 0 To numItems - 1
            Dim lowItem As Integer = 0
            ' LoadList shrinks by one each pass, so this inner range gets shorter each time.
            For j As Integer = 1 To LoadList.Count - 1

                ' Dates are compared as dates and the size and price columns as Single; all others
                ' use culture-aware string comparison.
                If column = Col.created Then
                    If asc = 1 Then
                        If CDate(LoadList.Item(j).SubItems(column).Text).CompareTo(CDate(LoadList.Item(lowItem).SubItems(column).Text)) < 0 Then
                            lowItem = j
                        End If
                    Else
                        If CDate(LoadList.Item(j).SubItems(column).Text).CompareTo(CDate(LoadList.Item(lowItem).SubItems(column).Text)) > 0 Then
                            lowItem = j
                        End If
                    End If
                ElseIf column = Col.door Or column = Col.open Or column = Col.rtn Or column = Col.height Or column = Col.price Then
                    If asc = 1 Then
                        If CSng(LoadList.Item(j).SubItems(column).Text).CompareTo(CSng(LoadList.Item(lowItem).SubItems(column).Text)) < 0 Then
                            lowItem = j
                        End If
                    Else
                        If CSng(LoadList.Item(j).SubItems(column).Text).CompareTo(CSng(LoadList.Item(lowItem).SubItems(column).Text)) > 0 Then
                            lowItem = j
                        End If
                    End If
                ElseIf asc = 1 Then
                    If LoadList.Item(j).SubItems(column).Text.CompareTo(LoadList.Item(lowItem).SubItems(column).Text) < 0 Then
                        lowItem = j
                    End If
                Else
                    If LoadList.Item(j).SubItems(column).Text.CompareTo(LoadList.Item(lowItem).SubItems(column).Text) > 0 Then
                        lowItem = j
                    End If
                End If
            Next
            SortArray(i) = LoadList.Item(lowItem)
            ' Removes the item by reference, so duplicate text elsewhere is not affected.
            LoadList.Remove(SortArray(i))
        Next
        LoadList.Clear()
        LoadList.AddRange(SortArray)
        lastCol = column
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        ' Copies the clicked cell's text with a trailing space; a click on empty space leaves
        ' SubItem as Nothing.
        If hit.SubItem IsNot Nothing Then
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then
                Beep()
            End If
        End If
    End Sub
    Private Sub lblContracts_DoubleClick(sender As Object, e As EventArgs) Handles lblContracts.DoubleClick
        Dim title As String = "Existing Contracts, all Customers"
        ' Each entry pairs a header with a number after the underscore. The order matches the
        ' contracts array columns.
        Dim format As String = "id_60,Cust#_50,Customer_250,Type_50,Description_350,"
        format &= "Door_60,Opening_60,Return_60,Height_60,Color_100,Glass_100,Plus_60,Minus_60,Price_80,"
        format &= "Created_150,LastMaint_150,Active_60,From_60,To_60,note_150,RIP_50,OOS_50"
        Dim list(,) As String = dbGetContracts()
        ShowReport(title, format, list)
    End Sub

    Private Sub lblAllContractChange_Click(sender As Object, e As EventArgs) Handles lblAllContractChange.DoubleClick
        Dim title As String = "Contract Changes, all Customers"
        Dim format As String = "Date/time_150, Customer_200,Event_650, Changed By_100"
        Dim list(,) As String = dbAllCustContractChanges()
        ShowReport(title, format, list)
    End Sub

    Private Sub lblTypes_DoubleClick(sender As Object, e As EventArgs) Handles lblTypes.DoubleClick
        Dim title As String = "Contract Configuration Types"
        Dim format As String = "ID_60, Config Type_850"
        Dim list(,) As String = dbContractTypes()
        ShowReport(title, format, list)

    End Sub

    Private Sub lblCustContractChg_Click(sender As Object, e As EventArgs) Handles lblCustContractChg.DoubleClick
        Dim title As String = String.Format("Contract Changes: {0}", tCust.Text)
        Dim format As String = "Date/time_150, Event_650, Changed By_100"
        ' Uses the customer id of the contract open in the panel.
        Dim list(,) As String = dbCustContractChanges(tCust.Tag)
        ShowReport(title, format, list)
    End Sub
    Private Sub lblContractChanges_Click(sender As Object, e As EventArgs) Handles lblContractChanges.DoubleClick
        Dim title As String = String.Format("Contract Changes: ID {0}", pnl.Tag)
        Dim format As String = "Date/time_150, Event_650, Changed By_100"
        ' Shows the same log rows that loadChanges puts in the tooltip, for the contract open in
        ' the panel.
        Dim list(,) As String = dbContractChangesFromLog(pnl.Tag)
        ShowReport(title, format, list)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim title As String = "Contracts Report"
        Dim columns As String = ""
        ' Exports only the rows currently in LoadList, so filters and sort order carry into the
        ' CSV.
        Dim list(LoadList.Count - 1, LV1.Columns.Count - 1) As String
        For i As Integer = 0 To LoadList.Count - 1
            For x As Integer = 0 To LV1.Columns.Count - 1
                ' Headers are collected during the first row, so with no rows the header stays
                ' empty. Header text includes any sort marker.
                If i = 0 Then
                    If x > 0 Then columns &= ","
                    columns &= LV1.Columns(x).Text
                End If
                ' Column 0 is the item text; later columns come from the subitems at the same
                ' index.
                If x = 0 Then list(i, x) = LoadList(i).Text
                If x > 0 Then list(i, x) = LoadList(i).SubItems(x).Text
            Next
        Next
        writeCSV(title, columns, list, True, False)

    End Sub


End Class
