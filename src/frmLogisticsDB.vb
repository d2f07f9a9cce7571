''' <summary>
''' Logistics dashboard form. It finds configurations by ship or transfer date, location, route and
''' other filters, or by a typed serial or TID, and lists them in LV1. From the listed rows it
''' builds PDF documents, a CSV export and several reports. Every filter change or button runs
''' through loadConfigs: it fetches rows into configs, builds items into LoadList, narrows LoadList
''' with applyFilters, reorders it with sortColumn and repaints LV1 with colorEveryOther. LoadList,
''' not LV1, is the working set that document runs, export and the pick list read, so its order and
''' contents must match the display. Document runs, the ripped metal report and the pick list can
''' set printed flags and write log entries, then reload the list.
''' </summary>
Public Class frmLogisticsDB
    ''' <summary>
    ''' Stays False until the Shown event, so control events raised while frm_Load sets combo text
    ''' leave the list untouched.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' Raw rows from the last query, one per configuration. loadConfigs reads columns 0 to 20 by
    ''' position; the serial is in column 0.
    ''' </summary>
    Private configs(,) As String
    ''' <summary>
    ''' Positions of LV1 subitems. Position 0 is the item text (serial). The order must match the
    ''' SubItems.Add sequence in loadConfigs, because filters, sorting and newPrintVals index by
    ''' these values.
    ''' </summary>
    Public Enum Col
        serial
        qty
        product
        customer
        route
        rt
        lbs
        rma
        prj
        tid
        shipdate
        transfer
        transdate
        p1
        p2
        p3
        p4
        p5
        ready
        pH
    End Enum
    ''' <summary>
    ''' Temporary file paths per listed configuration (row) and document kind (column, a pdfs
    ''' value), filled by collectOutputs and read by collectOutputType and moveFile.
    ''' </summary>
    Dim outputs(-1, -1) As String
    ''' <summary>
    ''' Rows currently shown, in display order. filterCombo replaces it with a narrowed list and
    ''' sortColumn rebuilds it in sorted order.
    ''' </summary>
    Dim LoadList As List(Of ListViewItem) = New List(Of ListViewItem)
    ''' <summary>
    ''' Set on a right-click in LV1 so that mnuCopyCell knows which cell was under the mouse.
    ''' </summary>
    Dim hit As ListViewHitTestInfo

    ''' <summary>
    ''' Column indices into outputs. last is only the array's upper bound; createPdf is never called
    ''' with it, so that column stays Nothing.
    ''' </summary>
    Public Enum pdfs
        Load
        Prod_S
        Label_S
        Prod_D
        Label_D
        last
    End Enum

    ''' <summary>
    ''' A Structure, so each List.Add stores a copy. RippedBOMData can therefore reuse one variable
    ''' for several rows while changing only the part fields.
    ''' </summary>
    Public Structure mData
        Dim ID As String
        Dim TID As String
        Dim printed As String
        Dim qty As Integer
        Dim product As String
        Dim shipDt As String
        Dim CustName As String
        Dim SO_Num As String
        Dim RMA As String
        Dim part As String
        Dim desc As String
        Dim cmt As String
        Dim status As String
        Dim color As String
    End Structure

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, and the key press is suppressed so it
    ''' does not also reach the focused control.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the last session's choices from the registry, then sets the defaults that are not
    ''' stored.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        If dev Then Me.BackColor = DevColor
        btnPC.Text = "PC Dashboard"
        Try
            ' All registry reads share one Try. If one value fails to convert, the rest are
            ' skipped silently and keep their current values or field defaults (lastCol 0, asc 1).
            cmbBorS.Text = readReg("QE_OUTPUT1_B_OR_S", "")
            cmbLoc.Text = readReg("QE_OUTPUT1_LOC", "")
            cmbP1.Text = readReg("QE_OUTPUT1_P1", "All")
            cmbP2.Text = readReg("QE_OUTPUT1_P2", "All")
            cmbP3.Text = readReg("QE_OUTPUT1_P3", "All")
            cmbP4.Text = readReg("QE_OUTPUT1_P4", "All")
            cmbP5.Text = readReg("QE_OUTPUT1_P5", "All")
            cmbPH.Text = readReg("QE_OUTPUT1_PH", "All")

            lastFolder = readReg("QE_OUTPUT1_FOLDER", "")
            txtFolder.Text = lastFolder
            ckCombine.Checked = CBool(readReg("QE_OUTPUT1_MERGE", ""))
            lastCol = readReg("QE_OUTPUT1_LASTCOL", 0)
            asc = readReg("QE_OUTPUT1_ASC", 1)
        Catch ex As Exception
        End Try
        ' A blank custom format hides the date until the user picks or steps one; the handlers
        ' that change dtETA switch the format back to MM/dd/yyyy.
        dtETA.CustomFormat = " "
        dtETA.Value = Today()
        dtOrder.Value = calculateDaysBefore(1, Today.ToShortDateString, "")
        cmbRoute.Text = "All"
        cmbTran.Text = "All"
        cmbProd.Text = "All"
        cmbRMA.Text = "All"
        cmbPrj.Text = "All"

        ' Row height is raised to 25 pixels through an empty small image list; see
        ' setLV_row_Height.
        setLV_row_Height(LV1, 25)
    End Sub

    ''' <summary>
    ''' The list is not loaded here; it stays empty until a filter or button triggers loadConfigs.
    ''' Without an existing folder, btnCreate stays disabled, so the user is prompted at once.
    ''' </summary>
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLoaded = True
        If Not System.IO.Directory.Exists(txtFolder.Text) Then
            MsgBox("Select a destination folder for documents ", vbCritical, "Attention")
            SelectFolder()
        End If
    End Sub

    ''' <summary>
    ''' Only location, folder, merge and sort settings are written here. lastCol and asc bring the
    ''' last sort column and direction back on the next open.
    ''' </summary>
    Private Sub frmPrintProd_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        writeReg("QE_OUTPUT1_B_OR_S", cmbBorS.Text)
        writeReg("QE_OUTPUT1_LOC", cmbLoc.Text)
        writeReg("QE_OUTPUT1_FOLDER", txtFolder.Text)
        writeReg("QE_OUTPUT1_MERGE", ckCombine.Checked)
        writeReg("QE_OUTPUT1_LASTCOL", lastCol)
        writeReg("QE_OUTPUT1_ASC", asc)

    End Sub

    ''' <summary>
    ''' Keeps ckLoad2 (two load copies) a sub-option of ckLoad: clearing ckLoad clears it, and
    ''' checking ckLoad2 checks ckLoad.
    ''' </summary>
    Private Sub ckLoad_CheckedChanged(sender As Object, e As EventArgs) Handles ckLoad.CheckedChanged
        If Not ckLoad.Checked Then ckLoad2.Checked = False
    End Sub

    Private Sub ckLoad2_CheckedChanged(sender As Object, e As EventArgs) Handles ckLoad2.CheckedChanged
        If ckLoad2.Checked Then ckLoad.Checked = True
    End Sub

    ''' <summary>
    ''' Checking a sheet type checks its matching label type. The label boxes can still be changed
    ''' on their own afterwards.
    ''' </summary>
    Private Sub ckSetup_CheckedChanged(sender As Object, e As EventArgs) Handles ckSetup.CheckedChanged
        ckSetupLbl.Checked = ckSetup.Checked
    End Sub

    Private Sub ckDoor_CheckedChanged(sender As Object, e As EventArgs) Handles ckDoor.CheckedChanged
        ckDoorLbl.Checked = ckDoor.Checked
    End Sub

    ''' <summary>
    ''' Steps the ETA date back one day (bP steps forward), shows the date and reloads. The route
    ''' list is not rebuilt for the new date.
    ''' </summary>
    Private Sub bM_Click(sender As Object, e As EventArgs) Handles bM.Click
        dtETA.Value = calculateDaysBefore(1, dtETA.Value, "")
        dtETA.CustomFormat = "MM/dd/yyyy"
        loadConfigs()
    End Sub

    Private Sub bP_Click(sender As Object, e As EventArgs) Handles bP.Click
        dtETA.Value = calculateDaysAfter(1, dtETA.Value, "")
        dtETA.CustomFormat = "MM/dd/yyyy"
        loadConfigs()
    End Sub

    ''' <summary>
    ''' Each assignment that changes a selection raises cmb_SelectedIndexChanged, so the list can
    ''' reload several times during a reset.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        cmbRoute.SelectedItem = "All"
        cmbTran.SelectedItem = "All"
        cmbProd.SelectedItem = "All"
        cmbRMA.SelectedItem = "All"
        cmbPrj.SelectedItem = "All"
        cmbP1.SelectedItem = "All"
        cmbP2.SelectedItem = "All"
        cmbP3.SelectedItem = "All"
        cmbP4.SelectedItem = "All"
        cmbP5.SelectedItem = "All"
        cmbPH.SelectedItem = "All"
    End Sub

    ''' <summary>
    ''' With text in txtOpen, loadConfigs searches by serial or TID instead of applying the date
    ''' filters.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        loadConfigs()
    End Sub

    ''' <summary>
    ''' One handler for every filter control. Controls that change the query scope (B/S, location,
    ''' ETA, transfer) first rebuild the route list, and every change then reloads.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBorS.SelectedIndexChanged, cmbLoc.SelectedIndexChanged, dtETA.CloseUp, cmbTran.SelectedIndexChanged, cmbRoute.SelectedIndexChanged, ckTranDt.CheckedChanged, ckShipDt.CheckedChanged, ckBuildDt.CheckedChanged, cmbProd.SelectedIndexChanged, cmbP1.SelectedIndexChanged, cmbP2.SelectedIndexChanged, cmbP3.SelectedIndexChanged, cmbP4.SelectedIndexChanged, cmbP5.SelectedIndexChanged, cmbRMA.SelectedIndexChanged, cmbPrj.SelectedIndexChanged, cmbPH.SelectedIndexChanged
        If Not frmLoaded Then Exit Sub

        ' sender is late-bound here, so the match is on the control's Name property.
        If sender.name = "cmbBorS" Or sender.name = "cmbLoc" Or sender.name = "dtETA" Or sender.name = "cmbTran" Then
            ' "T" selects routes by transfer date and "S" by ship date; loadConfigs uses the same
            ' switch.
            Dim swhere As String = IIf(ckTranDt.Checked, "T", "S")
            Dim routes(,) As String = dbDistinctRoute(_Left(cmbBorS.Text, 1), _Left(cmbLoc.Text, 2), swhere, dtETA.Value.ToShortDateString, _Left(cmbTran.Text, 1))
            cmbRoute.Items.Clear()
            cmbRoute.Items.Add("All")
            ' Rows whose first column is blank are skipped, so "All" is always item 0, followed
            ' only by named routes.
            For idx = 0 To UBound(routes)
                If routes(idx, 0) <> "" Then cmbRoute.Items.Add(routes(idx, 0))
            Next
            ' Setting the index after Items.Clear raises cmbRoute's change event, which re-enters
            ' this handler with cmbRoute as sender and reloads before this call continues.
            cmbRoute.SelectedIndex = 0
        End If
        If sender.name = "dtETA" Then dtETA.CustomFormat = "MM/dd/yyyy"
        loadConfigs()
    End Sub

    Private Sub LV1_DoubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        If LV1.SelectedItems.Count > 0 Then viewItem(LV1.SelectedItems(0).Text)
    End Sub

    ''' <summary>
    ''' Opens the configuration in its own view, then resets the shared SerialNum to 0.
    ''' </summary>
    Sub viewItem(number As String)
        openConfiguration(number)
        SerialNum = 0
    End Sub

    ''' <summary>
    ''' Central refresh. It fetches rows, converts them to list items, applies the secondary filters
    ''' and the saved sort, then repaints. Document runs and reports call it afterwards to show
    ''' updated flags.
    ''' </summary>
    Private Sub loadConfigs()
        If Not frmLoaded Then Exit Sub
        Try
            ' A serial or TID search ignores location, date, route, transfer and product filters.
            ' The secondary combo filters in applyFilters still apply.
            If txtOpen.Text <> "" And rdSerial.Checked Then
                configs = dbConfigSerial(txtOpen.Text)
            ElseIf txtOpen.Text <> "" And rdTID.Checked Then
                configs = dbConfigTID(txtOpen.Text)
            Else
                Dim swhere As String = IIf(ckTranDt.Checked, "T", "S")
                Dim date_ As String = dtETA.Value.ToShortDateString

                ' With ckBuildDt checked, the query date becomes calculateDaysAfter(2, ...) of the
                ' picked date instead of the picked date itself.
                If ckBuildDt.Checked Then
                    date_ = calculateDaysAfter(2, date_, "")
                End If
                configs = dbConfigLogistics(_Left(cmbBorS.Text, 1), _Left(cmbLoc.Text, 2),
                                            swhere, date_, cmbRoute.Text, _Left(cmbTran.Text, 1), cmbProd.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Attention")
            ' On a query error the array is reset to no rows with 21 columns, so UBound is -1 and
            ' the loop below adds nothing.
            ReDim configs(-1, 20)
        End Try

        ' The list is cleared and "LOADING" painted before the loop, so the user sees the form is
        ' busy during a long build.
        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        Refresh()

        Dim sizeIdx As Integer = UBound(configs)
        Dim _list As List(Of ListViewItem) = New List(Of ListViewItem)
        Dim dtFormat As String = "MM/dd/yyyy"
        Dim totallbs As Double = 0
        ' Each raw row becomes one item. Its subitems are added in Col order, so SubItems(Col.x)
        ' finds the right cell later.
        For idx = 0 To sizeIdx
            Dim it As ListViewItem = New ListViewItem(configs(idx, 0))
            With it
                ' Line weight is unit weight (column 7) times quantity (column 2), rounded to two
                ' places. For example 12.5 lbs times 4 gives 50.
                Dim lbs As Double = Math.Round(CDbl(configs(idx, 7)) * CDbl(configs(idx, 2)), 2)
                ' Marked "Y" when column 9 is 1 or column 10 is 3; otherwise left blank.
                Dim rma As String = If(CDbl(configs(idx, 9)) = 1 Or CDbl(configs(idx, 10)) = 3, "Y", "")
                Dim prj As String = If(CDbl(configs(idx, 11)) > 0, "Y", "")
                Dim trn As String = configs(idx, 13)
                Dim rdy As String = configs(idx, 18)
                totallbs += lbs
                .SubItems.Add(configs(idx, 2))
                .SubItems.Add(configs(idx, 3))
                .SubItems.Add(configs(idx, 4))
                .SubItems.Add(configs(idx, 5))
                .SubItems.Add(configs(idx, 6))
                .SubItems.Add(lbs)
                .SubItems.Add(rma)
                .SubItems.Add(prj)
                .SubItems.Add(configs(idx, 8))
                .SubItems.Add(CDate_(configs(idx, 12), dtFormat))
                .SubItems.Add(configs(idx, 13))
                ' The transdate cell is added blank and filled with the column 14 date only when
                ' the transfer flag (column 13) is "Y".
                .SubItems.Add("")
                If trn = "Y" Then
                    .SubItems(Col.transdate).Text = CDate_(configs(idx, 14), dtFormat)
                End If
                ' Column 15 holds up to five Y/N printed flags. p(1) to p(5) fill Col.p1 to Col.p5
                ' in the order load, setup, setup label, door, door label.
                Dim p() As String = readPrint(configs(idx, 15))
                .SubItems.Add(p(1))
                .SubItems.Add(p(2))
                .SubItems.Add(p(3))
                .SubItems.Add(p(4))
                .SubItems.Add(p(5))
                .SubItems.Add(rdy)
                ' A blank hardware flag is shown as "N", so the pH filter value "N" matches it.
                Dim hdw As String = If(configs(idx, 20) = "", "N", configs(idx, 20))
                .SubItems.Add(hdw)
            End With
            _list.Add(it)
        Next
        ' LoadList is refilled in place before filtering. Filtering may then replace it with a new
        ' list.
        LoadList.Clear()
        LoadList.AddRange(_list)
        ' Shows the weight of every fetched row. filterCombo overwrites this with the weight of
        ' the filtered rows when any filter applies.
        lblLbs.Text = Math.Round(totallbs, 2)
        applyFilters()
        ' toggle False keeps the current direction and only reapplies the saved sort column to the
        ' fresh rows.
        sortColumn(lastCol, False)


        colorEveryOther()
        btnCreate.Enabled = System.IO.Directory.Exists(txtFolder.Text)
        lblProgress.Text = "Progress"
        lblCount.Text = LV1.Items.Count

    End Sub

    ''' <summary>
    ''' Prefixes a space so that character n of the stored flags lands at index n. For example
    ''' "YNYNN" gives p(1)="Y" and p(2)="N". An empty value is treated as "NNNNN", so every flag
    ''' reads "N".
    ''' </summary>
    Private Function readPrint(val As String) As String()
        If val = "" Then
            val = " NNNNN"
        Else
            val = " " & val
        End If

        Dim p(Len(val) - 1) As String
        Dim idx As Integer = Len(val) - 1
        For ct = 0 To idx
            p(ct) = val.Substring(ct, 1)
        Next
        Return p
    End Function

    ''' <summary>
    ''' Filters run one after another on LoadList, so each narrows the rows kept by the previous
    ''' one. All of them must match for a row to stay.
    ''' </summary>
    Private Sub applyFilters()
        If frmLoaded = False Then Exit Sub

        ' Only the first character of each combo is passed, so "All" arrives as "A".
        filterCombo(Col.rma, _Left(cmbRMA.Text, 1))
        filterCombo(Col.prj, _Left(cmbPrj.Text, 1))
        filterCombo(Col.p1, _Left(cmbP1.Text, 1))
        filterCombo(Col.p2, _Left(cmbP2.Text, 1))
        filterCombo(Col.p3, _Left(cmbP3.Text, 1))
        filterCombo(Col.p4, _Left(cmbP4.Text, 1))
        filterCombo(Col.p5, _Left(cmbP5.Text, 1))
        filterCombo(Col.pH, _Left(cmbPH.Text, 1))
    End Sub

    ''' <summary>
    ''' Keeps rows whose cell at column idx contains Value. A blank cell also counts as "N" when
    ''' Value is "N". And binds tighter than Or, so the blank test applies only to "N".
    ''' </summary>
    Private Sub filterCombo(idx As Integer, Value As String)
        ' Because only the first letter is passed in, any selection starting with "A" means no
        ' filtering for that column.
        If Value = "All" Or Value = "A" Or Value Is Nothing Then Exit Sub

        Dim lbs As Double = 0
        Dim nList As List(Of ListViewItem) = New List(Of ListViewItem)

        For Each it As ListViewItem In LoadList
            If it.SubItems(idx).Text.Contains(Value.Trim) Or it.SubItems(idx).Text = "" And Value = "N" Then
                nList.Add(it)
                lbs += dbl(it.SubItems(Col.lbs).Text)
            End If
        Next

        LoadList = nList
        ' Recomputed from the kept rows. After several filters, the label holds the weight of the
        ' final list.
        lblLbs.Text = Math.Round(lbs, 2)

    End Sub

    ''' <summary>
    ''' ListView row height follows the small image list's image height, so a 1-pixel-wide image of
    ''' height ht sets the row height without showing an icon.
    ''' </summary>
    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        Dim il As ImageList = New ImageList()
        il.ImageSize = New Size(1, ht)
        lv.SmallImageList = il
    End Sub

    ''' <summary>
    ''' Repaints LV1 from LoadList. Rows 0, 3, 6 and so on (index Mod 3 = 0) are shaded light blue
    ''' and the rest white, whatever the sort order.
    ''' </summary>
    Private Sub colorEveryOther()
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)

        For i = 0 To LV1.Items.Count - 1
            If i Mod 3 = 0 Then
                LV1.Items(i).BackColor = Color.LightSkyBlue
            Else
                LV1.Items(i).BackColor = Color.White
            End If
            LV1.Items(i).UseItemStyleForSubItems = True
        Next

    End Sub

    ''' <summary>
    ''' Sort state: the last sorted column index and the direction, 1 for ascending and -1 for
    ''' descending. Both are saved to the registry on close.
    ''' </summary>
    Dim lastCol As Integer = 0
    Dim asc As Integer = 1
    ''' <summary>
    ''' A header click sorts with toggle True. Clicking the same column again reverses the
    ''' direction, and a new column starts ascending.
    ''' </summary>
    Private Sub listView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column, True)
        colorEveryOther()
    End Sub

    ''' <summary>
    ''' Selection sort; qty, lbs and date columns compare by value, others as text. Each pass takes
    ''' the smallest (ascending) or largest (descending) remaining item. Strict comparisons keep the
    ''' earliest item on ties, so rows with equal keys keep their previous order.
    ''' </summary>
    Private Sub sortColumn(column As Integer, toggle As Boolean)
        Dim up As String = "^ "
        Dim dn As String = "v "
        ' The old marker is removed first. Without this, repeated sorts would stack "^ " or "v "
        ' prefixes on the header text.
        If lastCol = column Then
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(up, "").Replace(dn, "")

            If toggle Then
                asc *= -1
            End If
        Else
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(up, "").Replace(dn, "")
            If toggle Then asc = 1
        End If

        ' "v " marks ascending and "^ " descending.
        If asc > 0 Then LV1.Columns(column).Text = dn & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = up & LV1.Columns(column).Text

        ' Each pass removes the chosen item from LoadList, so the inner loop shrinks. The finished
        ' order is collected in shellArray and copied back.
        Dim idx As Integer = LoadList.Count
        Dim shellArray(idx - 1) As ListViewItem

        For z As Integer = 0 To idx - 1
            Dim s As Integer = LoadList.Count
            Dim max As Integer = 0
            For i As Integer = 1 To s - 1
                If asc = 1 Then
                    If compareCells(column, LoadList(i).SubItems(column).Text, LoadList(max).SubItems(column).Text) < 0 Then
                        max = i
                    End If
                Else
                    If compareCells(column, LoadList(i).SubItems(column).Text, LoadList(max).SubItems(column).Text) > 0 Then
                        max = i
                    End If
                End If
            Next
            shellArray(z) = LoadList(max)
            LoadList.Remove(shellArray(z))
        Next
        LoadList.Clear()
        LoadList.AddRange(shellArray)

        lastCol = column
    End Sub

    ''' <summary>
    ''' Quantity, weight and date columns go to CompareCellValues as values, with isDate telling it
    ''' to read dates. Other columns use String.CompareTo, a culture-aware text comparison, so "10"
    ''' sorts before "9" there.
    ''' </summary>
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        Dim isDate As Boolean = column = Col.shipdate Or column = Col.transdate
        If Not (isDate Or column = Col.qty Or column = Col.lbs) Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, isDate)
    End Function

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        ' The path is wrapped in double quotes so that folder names with spaces reach openLink as
        ' one argument.
        openLink("""" & txtFolder.Text & """")
    End Sub

    Private Sub txtFolder_DoubleClick(sender As Object, e As EventArgs) Handles txtFolder.DoubleClick, lblFolder.DoubleClick
        SelectFolder()
    End Sub

    ''' <summary>
    ''' Document creation is allowed only while the typed folder exists. This is checked again in
    ''' btnCreate_Click before any work.
    ''' </summary>
    Private Sub txtFolder_TextChanged(sender As Object, e As EventArgs) Handles txtFolder.TextChanged
        btnCreate.Enabled = System.IO.Directory.Exists(txtFolder.Text)
    End Sub

    ''' <summary>
    ''' Starts from the last chosen folder, or My Documents if none. lastFolder and txtFolder change
    ''' only when the user confirms with OK.
    ''' </summary>
    Sub SelectFolder()
        Dim fld As New FolderBrowserDialog

        If lastFolder = "" Then lastFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        fld.SelectedPath = lastFolder
        fld.Description = "Select Folder to Create Documents"
        fld.ShowNewFolderButton = True
        If fld.ShowDialog() = DialogResult.OK Then
            lastFolder = fld.SelectedPath
            txtFolder.Text = lastFolder
        End If
    End Sub

    ''' <summary>
    ''' Three guards run in order: an existing folder, at least one document type checked, and at
    ''' least one listed row. collectOutputs then builds the documents and the folder is opened.
    ''' </summary>
    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        If Not System.IO.Directory.Exists(txtFolder.Text) Then
            MsgBox("Select a destination folder for documents", vbCritical, "Attention")
            SelectFolder()
            Exit Sub
        ElseIf Not ckLoad.Checked And Not ckSetup.Checked And Not ckDoor.Checked And Not ckSetupLbl.Checked And Not ckDoorLbl.Checked Then
            MsgBox("Select at least one document format", vbCritical, "Attention")
            Exit Sub
        ElseIf LoadList.Count = 0 Then
            MsgBox("No configurations to generate outputs for", vbCritical, "Attention")
            Exit Sub
        End If

        collectOutputs()

        openLink("""" & txtFolder.Text & """")
    End Sub

    ''' <summary>
    ''' Asks once whether the documents or report about to be made mark their configurations as
    ''' printed.
    ''' </summary>
    Private Function FlagPrinted() As Boolean
        Return MsgBox("Set the printed flag for these configurations?", vbYesNo, "Printed Flag") = MsgBoxResult.Yes
    End Function
    Private Function FlagReported() As Boolean
        Return MsgBox("Set the printed flag for the configurations in this report?", vbYesNo, "Printed Flag") = MsgBoxResult.Yes
    End Function

    ''' <summary>
    ''' For each listed configuration, creates every checked document into temporary files, then
    ''' either merges them by kind or moves each file into the chosen folder. Finally it reloads the
    ''' list.
    ''' </summary>
    Private Sub collectOutputs()
        outputs = Nothing
        ' Rows follow LoadList order, so outputs row idx and LoadList(idx) refer to the same
        ' configuration. newPrintVals depends on this.
        ReDim outputs(LoadList.Count - 1, pdfs.last)
        ' Asked once for the whole run. The answer applies to every configuration's printed flags
        ' and log text.
        Dim print_Log As Boolean = FlagPrinted()

        For idx = 0 To LoadList.Count - 1
            lblProgress.Text = "Item " & idx + 1 & " of " & lblCount.Text
            lblProgress.Refresh()
            Refresh()
            Dim this_serial As String = LoadList(idx).Text
            If ckLoad.Checked Then outputs(idx, pdfs.Load) = createPdf(pdfs.Load, this_serial)
            If ckSetup.Checked Then outputs(idx, pdfs.Prod_S) = createPdf(pdfs.Prod_S, this_serial)
            If ckSetupLbl.Checked Then outputs(idx, pdfs.Label_S) = createPdf(pdfs.Label_S, this_serial)
            If ckDoor.Checked Then outputs(idx, pdfs.Prod_D) = createPdf(pdfs.Prod_D, this_serial)
            If ckDoorLbl.Checked Then outputs(idx, pdfs.Label_D) = createPdf(pdfs.Label_D, this_serial)

            ' Flags are written before the list reloads, so newPrintVals still reads the flags
            ' shown when the run started.
            If print_Log Then dbConfigUpdatePrintedLog(this_serial, newPrintVals(idx))
            logPrintEvent(this_serial, print_Log)
        Next

        ' Sheets and labels are merged into separate files. Only one sheet combination matches,
        ' chosen by which of load, setup and door are checked.
        If ckCombine.Checked Then
            Dim combine As String = ""

            If ckLoad.Checked And ckSetup.Checked And ckDoor.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Load, pdfs.Prod_S, pdfs.Prod_D}), "", "Load & Prod Sheets")
                moveFile(combine)
                combine = ""
            ElseIf ckLoad.Checked And ckSetup.Checked And Not ckDoor.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Load, pdfs.Prod_S}), "", "Load & Setup Sheets")
                moveFile(combine)
                combine = ""
            ElseIf ckLoad.Checked And Not ckSetup.Checked And ckDoor.Checked Then
                Dim combineList() As pdfs = {pdfs.Load, pdfs.Prod_D}


                ' With two load copies, Load is listed twice, so each configuration's load file is
                ' added twice to the merged door set.
                If ckLoad2.Checked Then
                    combineList = {pdfs.Load, pdfs.Load, pdfs.Prod_D}
                End If
                combine = combinePdfs(collectOutputType(combineList), "", "Load & Door Sheets")
                moveFile(combine)
                combine = ""
            ElseIf Not ckLoad.Checked And ckSetup.Checked And ckDoor.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Prod_S, pdfs.Prod_D}), "", "Setup & Door Sheets")
                moveFile(combine)
                combine = ""
            ElseIf ckLoad.Checked And Not ckSetup.Checked And Not ckDoor.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Load}), "", "Load Sheets")
                moveFile(combine)
                combine = ""
            ElseIf Not ckLoad.Checked And ckSetup.Checked And Not ckDoor.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Prod_S}), "", "Setup Sheets")
                moveFile(combine)
                combine = ""

            ElseIf Not ckLoad.Checked And Not ckSetup.Checked And ckDoor.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Prod_D}), "", "Door Sheets")
                moveFile(combine)
                combine = ""
            End If
            ' Labels are merged on their own, whatever happened with the sheets above.
            If ckSetupLbl.Checked And ckDoorLbl.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Label_S, pdfs.Label_D}), "", "Labels")
                moveFile(combine)
                combine = ""
            ElseIf ckSetupLbl.Checked And Not ckDoorLbl.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Label_S}), "", "Setup Labels")
                moveFile(combine)
                combine = ""
            ElseIf ckDoorLbl.Checked And Not ckSetupLbl.Checked Then
                combine = combinePdfs(collectOutputType({pdfs.Label_D}), "", "Door Labels")
                moveFile(combine)
                combine = ""
            End If
        Else

            ' Without merging, each created file is moved. Unchecked kinds and the last column
            ' hold Nothing, which moveFile treats as empty and skips.
            For idx = 0 To UBound(outputs)
                For ct = 0 To pdfs.last
                    moveFile(outputs(idx, ct))
                Next
            Next
        End If
        lblProgress.Text = "Complete"
        lblProgress.Refresh()
        Refresh()
        ' Reloads so that the printed flags just written appear in the list.
        loadConfigs()
    End Sub

    ''' <summary>
    ''' Writes one "L" department log entry per checked document type. The entry names the user and,
    ''' when flags were set, says so.
    ''' </summary>
    Private Sub logPrintEvent(Serial As String, updateFlag As Boolean)
        Dim userName As String = MyUser(3)
        Dim prn As String = IIf(updateFlag, " and set print flag to Y", "")
        If ckLoad.Checked Or ckLoad2.Checked Then dbLogPrintEvent(Serial, "L", userName & " printed Load Sheet" & prn)
        If ckSetup.Checked Then dbLogPrintEvent(Serial, "L", userName & " printed Setup" & prn)
        If ckSetupLbl.Checked Then dbLogPrintEvent(Serial, "L", userName & " printed Setup Label" & prn)
        If ckDoor.Checked Then dbLogPrintEvent(Serial, "L", userName & " printed Door" & prn)
        If ckDoorLbl.Checked Then dbLogPrintEvent(Serial, "L", userName & " printed Door Label" & prn)
    End Sub


    ''' <summary>
    ''' Builds the new five-letter flag string in readPrint order (load, setup, setup label, door,
    ''' door label). Only an "N" for a checked type becomes "Y". For example "NNYNN" with setup and
    ''' door checked gives "NYYYN".
    ''' </summary>
    Private Function newPrintVals(idx As Integer) As String
        Dim load As String = LoadList(idx).SubItems(Col.p1).Text
        Dim setup As String = LoadList(idx).SubItems(Col.p2).Text
        Dim setupL As String = LoadList(idx).SubItems(Col.p3).Text
        Dim door As String = LoadList(idx).SubItems(Col.p4).Text
        Dim doorL As String = LoadList(idx).SubItems(Col.p5).Text

        ' The load flag changes only when the B/S choice starts with "S". Otherwise it is written
        ' back unchanged.
        If _Left(cmbBorS.Text, 1) = "S" Then
            If (ckLoad.Checked Or ckLoad2.Checked) And load = "N" Then load = "Y"
        End If
        If ckSetup.Checked And setup = "N" Then setup = "Y"
        If ckSetupLbl.Checked And setupL = "N" Then setupL = "Y"
        If ckDoor.Checked And door = "N" Then door = "Y"
        If ckDoorLbl.Checked And doorL = "N" Then doorL = "Y"
        Return load & setup & setupL & door & doorL
    End Function

    ''' <summary>
    ''' Gathers the configuration, customer, BOM and image for one serial, then calls the creator
    ''' for the requested kind. It returns that creator's file path, or "" for a kind it does not
    ''' handle.
    ''' </summary>
    Private Function createPdf(pdf As pdfs, serialNum As String) As String
        Dim config() As String = dbConfig(serialNum)
        Dim cust() As String = dbCustomer(config(4))

        Dim COLOR_BOM As qeBOM = loadBOM(serialNum)
        Dim ori_image As System.Drawing.Bitmap = LoadImage(serialNum)
        Dim _sn As String = config(0)
        Dim _modelNum As String = config(14)
        ' The display date comes from config(19), but an empty config(15) alone decides that the
        ' unit shows "not ordered".
        Dim _shipDate As String = IIf(config(15) = "", "not ordered", CDate_(config(19), "M/d/yy"))
        Dim _orderNote As String = config(20)

        Dim productName As String = config(1) + " Custom Ordering : "
        Dim unitPrice As String = dbl(config(35))
        Dim po As String = config(38)
        Dim soNum As String = "(" & config(4) & ") " & config(30)
        Dim project As String = cust(15)
        Dim transferId As String = config(5)
        Dim route As String = config(6)
        Dim workorder As String = config(55)
        Dim wt As String = config(11) + " / " + config(12)
        Dim initials As String = config(53)
        ' With ckLoad2 checked, the load sheet is asked for two copies.
        Dim copies As Integer = If(ckLoad2.Checked, 2, 1)

        Dim _file As String = ""

        If pdf = pdfs.Load Then
            _file = mPdfCreate.CreateLoadSheet(_sn, _modelNum, soNum, transferId, route, _shipDate, _orderNote, wt, ori_image,
             COLOR_BOM, productName, initials, project, copies)
        ElseIf pdf = pdfs.Prod_S Then
            ' Setup and door sheets share one creator. The last two flags pick setup (True, False)
            ' or door (False, True), and the label creator works the same way.
            _file = CreateProdSheet(_sn, _modelNum, soNum, transferId, route, _shipDate, _orderNote, wt, ori_image,
            COLOR_BOM, productName, initials, project, workorder, True, False)
        ElseIf pdf = pdfs.Label_S Then
            _file = CreateUnitLabels(_sn, _modelNum, soNum, transferId, route, _shipDate, _orderNote, wt, ori_image,
             COLOR_BOM, productName, project, True, False)
        ElseIf pdf = pdfs.Prod_D Then
            _file = CreateProdSheet(_sn, _modelNum, soNum, transferId, route, _shipDate, _orderNote, wt, ori_image,
              COLOR_BOM, productName, initials, project, workorder, False, True)
        ElseIf pdf = pdfs.Label_D Then
            _file = CreateUnitLabels(_sn, _modelNum, soNum, transferId, route, _shipDate, _orderNote, wt, ori_image,
             COLOR_BOM, productName, project, False, True)
        End If
        ' The bitmap is released once the document is built, since one is loaded for every
        ' document of every configuration.
        If ori_image IsNot Nothing Then ori_image.Dispose()
        Return _file

    End Function

    ''' <summary>
    ''' Joins the non-empty paths of the given kinds with ";;", ordered by configuration and then by
    ''' the order of theseTypes. For example {Load, Prod_D} gives unit 1's load and door files, then
    ''' unit 2's.
    ''' </summary>
    Public Function collectOutputType(theseTypes() As pdfs) As String
        Dim combine As String = ""
        For idx = 0 To UBound(outputs)
            For ct = 0 To UBound(theseTypes)
                If outputs(idx, theseTypes(ct)) <> "" Then combine &= outputs(idx, theseTypes(ct)) & ";;"
            Next
        Next
        Return combine
    End Function

    ''' <summary>
    ''' An empty path or Nothing means no file was made, and returns at once.
    ''' </summary>
    Public Sub moveFile(_file As String)
        If _file = "" Then Exit Sub
        Dim fileName As String = System.IO.Path.GetFileName(_file)
        Dim forderPath As String = txtFolder.Text
        Dim targetPath As String = System.IO.Path.Combine(forderPath, fileName)
        ' Copy with overwrite, then delete. A file with the same name already in the destination
        ' is replaced rather than making the move fail.
        System.IO.File.Copy(_file, targetPath, True)
        System.IO.File.Delete(_file)
    End Sub

    ''' <summary>
    ''' Exports LoadList, the filtered and sorted rows, as CSV using the visible column headers.
    ''' Item text fills column 0 and subitems fill the rest.
    ''' </summary>
    Private Sub btnExpBom_Click(sender As Object, e As EventArgs) Handles btnExpBom.Click
        Dim rptName As String = "Logistics Report"
        Dim h As String = ""
        Dim data(LoadList.Count - 1, LV1.Columns.Count - 1) As String
        For colIdx = 0 To LV1.Columns.Count - 1
            If colIdx > 0 Then h &= ","
            ' Header text includes any sort marker on the sorted column.
            h &= "$" & LV1.Columns(colIdx).Text
        Next
        For row = 0 To LoadList.Count - 1
            For colIdx = 0 To LV1.Columns.Count - 1
                If colIdx = 0 Then
                    data(row, colIdx) = LoadList(row).Text
                End If
                If colIdx > 0 Then data(row, colIdx) = LoadList(row).SubItems(colIdx).Text
            Next
        Next
        writeCSV(rptName, h, data, True)
    End Sub

    ''' <summary>
    ''' Yes includes configurations already reviewed (empty filter). No passes "N" to dbConfigRip.
    ''' Cancel stops.
    ''' </summary>
    Private Sub btnRip_Click(sender As Object, e As EventArgs) Handles btnRip.Click
        Dim rpt As String = ""
        Dim msg_ As MsgBoxResult = MsgBox("Configurations for 07 needing ripped metal from 01 " & vbNewLine &
               "From order date " & dtOrder.Text & " forward. " & vbNewLine & vbNewLine &
               "Include previously reviewed ?", vbYesNoCancel)

        If msg_ = vbCancel Then Exit Sub
        If msg_ = vbNo Then rpt = "N"
        Dim data(,) As String = dbConfigRip(dtOrder.Value.ToShortDateString, rpt)
        If UBound(data) > -1 Then
            Ripped_Report(data)
            ' The flag question comes after the report is shown. Every listed configuration is
            ' logged either way, and only the log text changes.
            Dim print_Log As Boolean = FlagReported()
            Dim userName As String = MyUser(3)
            Dim prn As String = IIf(print_Log, " and set print flag to Y", "")
            For idx = 0 To UBound(data)
                If print_Log Then dbConfigUpdateRipPrinted(data(idx, 0))
                dbLogPrintEvent(data(idx, 0), "L", userName & " viewed in Ripped Report" & prn)
            Next
        Else
            MsgBox("Nothing to report")
        End If
    End Sub

    ''' <summary>
    ''' The header has twelve fields, matching the twelve columns RippedBOMData fills per row.
    ''' </summary>
    Private Sub Ripped_Report(configs(,) As String)
        Dim rptName As String = "Ripped Metal Required"

        Dim header As String = "$Serial_70,TID_100,Printed_40,Unit Qty_40,Product_100,"
        header &= "Ship Date_100,Customer_250,SO Number_100,Remake_40,"
        header &= "Part_100,Description_250,Instruction_350"

        Dim data(,) As String = RippedBOMData(configs)
        ShowReport(rptName, header, data)
    End Sub

    ''' <summary>
    ''' Produces one output row per setup BOM item whose instruction contains "Rip". Configurations
    ''' without such items add no rows. Configurations whose BOM does not load also add no rows.
    ''' </summary>
    Private Function RippedBOMData(configs(,) As String) As String(,)
        ' Only the part, description and instruction change between the rows of one configuration.
        ' The other fields are set once per configuration and copied with each row added.
        Dim biggest As List(Of mData) = New List(Of mData)
        For idx1 = 0 To UBound(configs)
            Dim bomArray As mData = New mData
            bomArray.ID = configs(idx1, 0)
            bomArray.TID = configs(idx1, 14)
            bomArray.printed = configs(idx1, 64)
            bomArray.qty = CInt(configs(idx1, 56))
            bomArray.product = configs(idx1, 1)
            bomArray.shipDt = CDate(configs(idx1, 19)).ToShortDateString

            bomArray.CustName = configs(idx1, 30)
            bomArray.SO_Num = configs(idx1, 38)
            bomArray.RMA = If(CDbl(configs(idx1, 51)) = 1, "Y", "")

            Dim qeBOM As qeBOM = loadBOM(configs(idx1, 0))
            If qeBOM Is Nothing Then Continue For

            For idx2 = 0 To qeBOM.BomItemCount - 1
                If isSetup(qeBOM(idx2).Name) Then
                    For idx3 = 0 To qeBOM(idx2).ItemCount - 1
                        If InStr(qeBOM(idx2).Item(idx3).instruction, "Rip") > 0 Then
                            bomArray.part = qeBOM(idx2).Item(idx3).Part
                            bomArray.desc = qeBOM(idx2).Item(idx3).Desc
                            bomArray.cmt = qeBOM(idx2).Item(idx3).instruction
                            biggest.Add(bomArray)
                        End If
                    Next
                End If
            Next
        Next

        ' With no matches the array is sized -1 by 12, i.e. no rows.
        Dim data(biggest.Count - 1, 11) As String
        For x = 0 To biggest.Count - 1
            Dim bomRow As Integer = 0
            data(x, bomRow) = biggest(x).ID : bomRow += 1
            data(x, bomRow) = biggest(x).TID : bomRow += 1
            data(x, bomRow) = biggest(x).printed : bomRow += 1
            data(x, bomRow) = biggest(x).qty : bomRow += 1
            data(x, bomRow) = biggest(x).product : bomRow += 1
            data(x, bomRow) = biggest(x).shipDt : bomRow += 1
            data(x, bomRow) = biggest(x).CustName : bomRow += 1
            data(x, bomRow) = biggest(x).SO_Num : bomRow += 1
            data(x, bomRow) = biggest(x).RMA : bomRow += 1
            data(x, bomRow) = biggest(x).part : bomRow += 1
            data(x, bomRow) = biggest(x).desc : bomRow += 1
            data(x, bomRow) = biggest(x).cmt : bomRow += 1
        Next
        Return data
    End Function

    ''' <summary>
    ''' Opens the powder dashboard read-only unless the current user's field 5 is "01", then
    ''' disposes the default instance after it closes.
    ''' </summary>
    Private Sub btnPC_Click(sender As Object, e As EventArgs) Handles btnPC.Click
        frmPowder._readOnly = MyUser(5) <> "01"
        frmPowder.ShowDialog()
        frmPowder.Dispose()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, runs the project query for the chosen location from the dtOrder date,
    ''' shows it and logs each listed configuration. It does not set any flags.
    ''' </summary>
    Private Sub btnPJ_Click(sender As Object, e As EventArgs) Handles btnPJ.Click
        Dim rpt As String = ""
        Dim msg_ As MsgBoxResult = MsgBox("Project orders for " & cmbLoc.Text & vbNewLine &
                                          "From Ship Date " & dtOrder.Text & " forward. ", vbOKCancel)
        If msg_ = vbCancel Then Exit Sub
        Dim data(,) As String = dbConfigProj(dtOrder.Value.ToShortDateString, cmbLoc.Text)
        If UBound(data) > -1 Then
            PJ_Report(data)
            Dim userName As String = MyUser(3)
            For idx = 0 To UBound(data)
                dbLogPrintEvent(data(idx, 0), "L", userName & " viewed in Project Report")
            Next
        Else
            MsgBox("Nothing to report")
        End If
    End Sub

    Private Sub PJ_Report(configs(,) As String)
        Dim rptName As String = "Projects on Order"

        Dim header As String = "$Serial_70,$TID_100,Unit Qty_40,$Product_100,"
        header &= "Ship Date_100,$Customer_250,$SO Number_100"

        Dim data(,) As String = PJData(configs)
        ShowReport(rptName, header, data)
    End Sub

    ''' <summary>
    ''' Copies seven fields per configuration, in the same order as the PJ_Report header.
    ''' </summary>
    Private Function PJData(configs(,) As String) As String(,)
        Dim biggest As List(Of mData) = New List(Of mData)
        For idx1 = 0 To UBound(configs)
            Dim bomArray As mData = New mData
            bomArray.ID = configs(idx1, 0)
            bomArray.TID = configs(idx1, 14)
            bomArray.qty = CInt(configs(idx1, 56))
            bomArray.product = configs(idx1, 1)
            bomArray.shipDt = CDate(configs(idx1, 19)).ToShortDateString
            bomArray.CustName = configs(idx1, 30)
            bomArray.SO_Num = configs(idx1, 38)

            biggest.Add(bomArray)
        Next

        Dim data(biggest.Count - 1, 8) As String
        For x = 0 To biggest.Count - 1
            Dim bomRow As Integer = 0
            data(x, bomRow) = biggest(x).ID : bomRow += 1
            data(x, bomRow) = biggest(x).TID : bomRow += 1
            data(x, bomRow) = biggest(x).qty : bomRow += 1
            data(x, bomRow) = biggest(x).product : bomRow += 1
            data(x, bomRow) = biggest(x).shipDt : bomRow += 1
            data(x, bomRow) = biggest(x).CustName : bomRow += 1
            data(x, bomRow) = biggest(x).SO_Num : bomRow += 1
        Next
        Return data
    End Function

    ''' <summary>
    ''' Department "L" is passed so the log entries are filed under logistics.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CancelAfterOrderReport(dtOrder.Value.ToShortDateString, "L")
    End Sub

    ''' <summary>
    ''' Configurations cancelled after they were ordered, from the date forward; each one listed is
    ''' logged for the department.
    ''' </summary>
    Private Sub CancelAfterOrderReport(dt As String, dept As String)
        ' Columns are read through ConfigData positions, and the two dates are reformatted as
        ' MM/dd/yyyy. An empty result stops before the header is built.
        Dim data(,) As String = dbConfigCancelledAfterOrder(dt)
        If UBound(data) = -1 Then
            MsgBox("Nothing to report")
            Exit Sub
        End If
        Dim header As String = "$Serial_70,$TID_100,Unit Qty_40,$Product_100,Ship Date_100,$Customer_250,$SO Number_100,$Cancelled By_100,Cancelled_100,$Reason_300"
        Dim rpt(UBound(data), 9) As String
        Dim userName As String = MyUser(3)
        For idx = 0 To UBound(data)
            rpt(idx, 0) = data(idx, ConfigData.ConfigID)
            rpt(idx, 1) = data(idx, ConfigData.trackingId)
            rpt(idx, 2) = data(idx, ConfigData.quantity)
            rpt(idx, 3) = data(idx, ConfigData.Product)
            rpt(idx, 4) = CDate_(data(idx, ConfigData.shipDt), "MM/dd/yyyy")
            rpt(idx, 5) = data(idx, ConfigData.custName)
            rpt(idx, 6) = data(idx, ConfigData.soNumber)
            rpt(idx, 7) = data(idx, ConfigData.lastMaintBy)
            rpt(idx, 8) = CDate_(data(idx, ConfigData.lastMaintDt), "MM/dd/yyyy")
            rpt(idx, 9) = data(idx, ConfigData.cxlReason)
            dbLogPrintEvent(data(idx, 0), dept, userName & " viewed in Cancelled after Order Report")
        Next
        ShowReport("Cancelled after Order", header, rpt)
    End Sub

    ''' <summary>
    ''' Sums hardware needed by every configuration in LoadList. Each is logged and its hardware
    ''' printed flag set, then the list reloads to show the new flags.
    ''' </summary>
    Private Sub btnPickList_Click(sender As Object, e As EventArgs) Handles btnPickList.Click
        Dim msg_ As MsgBoxResult = MsgBox("Summary of all Hardware for configurations shown in the Logistics dashboard. Triggers Printed Flag.", vbOKCancel)
        If msg_ = vbCancel Then Exit Sub
        Dim rptName As String = "Hardware Picklist Report"

        Dim h As String = "$Item_150,Description_300,Qty Needed_80"

        ' The pick list starts as every known part row (item, description, quantity). BOM reading
        ' only adds quantities to rows already present.
        Dim pickList(,) As String = dbPickList_Parts()

        Dim userName As String = MyUser(3)
        For ct = 0 To LoadList.Count - 1
            readBomSetup(LoadList(ct).Text, pickList)
            lblProgress.Text = "Reading " & ct & " of " & LoadList.Count - 1
            dbLogPrintEvent(LoadList(ct).Text, "L", userName & " reviewed Hardware Picklist")
            ' The flag is set per configuration as it is read, before the report is shown;
            ' cancelling is possible only at the first prompt.
            dbConfigUpdateHdwPrinted(LoadList(ct).Text)
            lblProgress.Refresh()
        Next


        Dim pList(,) As String = cleanPickList(pickList)

        lblProgress.Text = "Generating CSV"
        ShowReport(rptName, h, pList)
        lblProgress.Text = "Progress"
        loadConfigs()

    End Sub

    ''' <summary>
    ''' Only setup assemblies count. The unit quantity from the BOM multiplies every part quantity
    ''' below them. A BOM that fails to load adds nothing.
    ''' </summary>
    Private Sub readBomSetup(serialNum As String, picklist(,) As String)
        Dim BOM As qeBOM = loadBOM(serialNum)
        If BOM Is Nothing Then Exit Sub
        Dim unitQty As Integer = BOM.Qty

        For x = 0 To BOM.BomItemCount - 1
            If isSetup(BOM(x).Name) Then
                assyPickList(BOM(x), unitQty, picklist)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the parts of an assembly, times the unit quantity, to their rows of the pick list
    ''' (item, description, quantity); a sub-assembly's parts are counted through it.
    ''' </summary>
    Private Sub assyPickList(assy As qeBOM, unitQty As Integer, picklist(,) As String)
        For x = 0 To assy.ItemCount - 1
            Dim part As qeBOM = assy(x)
            If part.ItemCount > 0 Then
                ' A nested assembly passes down the product of quantities. For example unit qty 2,
                ' sub-assembly qty 3 and part qty 4 add 24 to that part's row.
                assyPickList(part, unitQty * part.Qty, picklist)
            Else
                ' Changes made through picklist reach the caller, because arrays are reference
                ' types. A part whose name is not in the list is ignored.
                For idx = 0 To UBound(picklist)
                    If picklist(idx, 0) = part.Name Then
                        picklist(idx, 2) = dbl(picklist(idx, 2)) + part.Qty * unitQty
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Holds one pick list row while cleanPickList filters.
    ''' </summary>
    Public Class pList
        Public part As String
        Public Desc As String
        Public qty As Single

    End Class
    ''' <summary>
    ''' Keeps only rows with a quantity above zero and returns them as an item, description,
    ''' quantity array. With none it returns zero rows.
    ''' </summary>
    Private Function cleanPickList(pickList(,) As String) As String(,)
        Dim clean As List(Of pList) = New List(Of pList)
        For idx = 0 To UBound(pickList)
            If dbl(pickList(idx, 2)) > 0 Then
                Dim p As pList = New pList
                p.part = pickList(idx, 0)
                p.Desc = pickList(idx, 1)
                p.qty = pickList(idx, 2)
                clean.Add(p)
            End If
        Next

        Dim data(clean.Count - 1, 2) As String
        For idx = 0 To clean.Count - 1
            Dim f As pList = clean(idx)
            data(idx, 0) = f.part
            data(idx, 1) = f.Desc
            data(idx, 2) = f.qty
        Next
        Return data
    End Function
    ''' <summary>
    ''' dtOrder's displayed text, not its Value, is passed to the query as the cutoff date.
    ''' </summary>
    Private Sub btnShipReview_Click(sender As Object, e As EventArgs) Handles btnShipReview.Click
        Dim _date As String = dtOrder.Text
        Dim msg_ As MsgBoxResult = MsgBox(String.Format("Ready to Ship{0}", vbNewLine) &
                                          String.Format("For Location {0}{1}", cmbLoc.Text, vbNewLine) &
                                          String.Format("Due {0} or Before.", _date), vbOKCancel)
        If msg_ = vbCancel Then Exit Sub
        Dim data(,) As String = dbShipReview(cmbLoc.Text, _date)
        If UBound(data) > -1 Then
            Ship_Report(data)
        Else
            MsgBox("Nothing to report")
        End If

    End Sub

    ''' <summary>
    ''' The data from dbShipReview is shown as given. Its columns must match these sixteen header
    ''' fields in order.
    ''' </summary>
    Private Sub Ship_Report(data(,) As String)
        Dim rptName As String = "Shipping Review"

        Dim header As String = "$Ship From_40,$Sales Order_100,$TID_100,$Customer_200,"
        header &= "Ship Date_100,$Route_150,$Serial_70,Unit_150,Unit Qty_40,Unit Weight_60,"
        header &= "$Assembly_150,A.Qty_40,A.Qty Done_40,$A.Rack_100,$Status_100,Unit Price_80"

        ShowReport(rptName, header, data)
    End Sub

    ''' <summary>
    ''' The hit test is saved here because the menu handlers run later, when the mouse may no longer
    ''' be over the row.
    ''' </summary>
    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            Popup.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Uses the selected row, not the right-clicked cell. SubItems(0) is the item text, i.e. the
    ''' serial.
    ''' </summary>
    Private Sub mnuPrintLog_Click(sender As Object, e As EventArgs) Handles mnuPrintLog.Click
        If LV1.SelectedItems.Count > 0 Then
            frmPrintLog.Serial = LV1.SelectedItems(0).SubItems(0).Text
            frmPrintLog.Dept = "L"
            frmPrintLog.ShowDialog()
            frmPrintLog.Dispose()
        End If
    End Sub

    Private Sub mnuStatus_Click(sender As Object, e As EventArgs) Handles mnuStatus.Click
        If LV1.SelectedItems.Count > 0 Then
            frmAssemblyStatus.Serial = LV1.SelectedItems(0).SubItems(0).Text
            frmAssemblyStatus.ShowDialog()
            frmAssemblyStatus.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Copies the right-clicked cell's text with a trailing space. ProgrammerMe users also get the
    ''' raw text in a message box.
    ''' </summary>
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If Not hit.SubItem Is Nothing Then
            Dim str As String = String.Format("{0} ", hit.SubItem.Text)
            Clipboard.SetText(str)
            If ProgrammerMe() Then
                MsgBox(hit.SubItem.Text)
            End If
        End If
    End Sub

End Class
