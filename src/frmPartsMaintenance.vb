''' <summary>
''' Maintains the parts table in one form: a filtered list of parts, an edit panel, and CSV export
''' and import. loadList queries dbPartsMaintainence with the search text and both filters, fills
''' LV1 and keeps a copy of the rows in PartsList for export. Double-click or Copy loads one part
''' into selectedPart, and populatePart fills the controls. When the part is not a copy, saveTags
''' stores the loaded values in each control's Tag as a baseline. Save then uses the Tags: changed()
''' and logChanges compare Tag with current Text, while an empty txtItemID.Tag means the save
''' inserts a new part instead of updating one.
''' </summary>
Public Class frmPartsMaintenance

    ''' <summary>
    ''' Set on a right-click by programmers, just before the context menu opens.
    ''' </summary>
    Dim hit As ListViewHitTestInfo
    ''' <summary>
    ''' Snapshot of the rows from the latest loadList, read by the export so it writes exactly what
    ''' the current filters show.
    ''' </summary>
    Dim PartsList As New List(Of ListViewItem)
    ''' <summary>
    ''' Latest result of dbPartsMaintainence, one row per part, with at least 17 columns (indexes 0
    ''' to 16).
    ''' </summary>
    Dim parts(,) As String = {}
    ''' <summary>
    ''' Full record from dbGetPartinfo for the part being edited, indexed 0 to 16 in the same order
    ''' populatePart and saveTags read it.
    ''' </summary>
    Dim selectedPart() As String = {}
    ''' <summary>
    ''' Item ID of the part a copy was taken from, or empty when editing or adding normally; it
    ''' decides whether saveTags runs and how a new part is logged.
    ''' </summary>
    Dim copied As String = ""

    ''' <summary>
    ''' Setting the filter indexes here fires their SelectedIndexChanged handlers. The first one
    ''' reaches loadList while the other filter is still -1, so only the final loadList call
    ''' actually loads rows.
    ''' </summary>
    Private Sub frmPartsMaintenance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        cmbColorFilter.SelectedIndex = 0
        cmbCategoryFilter.SelectedIndex = 0
        ' Cost is only visible to programmers; for other users the field still holds the loaded
        ' cost so it is written back unchanged.
        txtCost.Visible = Programmer()
        lblCost.Visible = Programmer()
        loadList()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub LV1_doubleClick(sender As Object, e As EventArgs) Handles LV1.DoubleClick
        ' Clearing copied before populatePart lets saveTags record this part as the baseline, so a
        ' later save updates it rather than inserting.
        selectedPart = dbGetPartinfo(LV1.SelectedItems(0).Text)
        copied = ""
        populatePart()
    End Sub

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        ' The context menu with Copy and Delete is offered only to programmers.
        If e.Button = Windows.Forms.MouseButtons.Right And Programmer() Then
            hit = LV1.HitTest(e.Location)
            Me.popup.Show(sender, e.Location)
        End If

    End Sub
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        ' Every Tag is cleared along with its Text, so after a reset txtItemID.Tag is empty and
        ' the next save takes the insert path.
        txtItemID.Text = ""
        txtItemID.Tag = ""
        txtDesc.Text = ""
        txtDesc.Tag = ""
        txtOldDesc.Text = ""
        txtOldDesc.Tag = ""
        txtPrice.Text = ""
        txtPrice.Tag = ""
        txtCost.Text = ""
        txtCost.Tag = ""
        txtInternalID.Text = ""
        txtInternalID.Tag = ""
        txtWeight.Text = ""
        txtWeight.Tag = ""
        txtFlag.Text = ""
        txtFlag.Tag = ""
        cmbUOM2.Text = ""
        cmbUOM2.Tag = ""
        txtUOMVal.Text = ""
        txtUOMVal.Tag = ""
        txtUOM2Val.Text = ""
        txtUOM2Val.Tag = ""
        cmbUOM3.Text = ""
        cmbUOM3.Tag = ""
        txtUOM3Val.Text = ""
        txtUOM3Val.Tag = ""
        cmbUOM.SelectedIndex = -1
        cmbUOM.Tag = ""
        cmbCategory.SelectedIndex = -1
        cmbCategory.Tag = ""
        cmbColor.SelectedIndex = -1
        cmbColor.Tag = ""
        ckDisable.Checked = False
        ckWip.Checked = False

        ' Resetting the filters and search text triggers their own reloads; loadList is still
        ' called once at the end so the list is refreshed even when none of them changed.
        cmbCategoryFilter.SelectedIndex = 0
        cmbColorFilter.SelectedIndex = 0
        txtSearch.Text = ""
        copied = ""
        loadList()

    End Sub
    Private Sub ckDisable_CheckedChanged(sender As Object, e As EventArgs) Handles ckDisable.CheckedChanged
        If ckDisable.Checked Then
            ' A disabled part is marked by a leading underscore on its item ID; its category is
            ' forced to the first entry (no category) and locked until it is re-enabled.
            If _Left(txtItemID.Text, 1) <> "_" Then txtItemID.Text = String.Format("_{0}", txtItemID.Text)
            cmbCategory.SelectedIndex = 0
            cmbCategory.Enabled = False
        Else
            ' Re-enabling strips only the single leading underscore, e.g. "_AB12" becomes "AB12".
            If _Left(txtItemID.Text, 1) = "_" Then txtItemID.Text = _Right(txtItemID.Text, txtItemID.Text.Length - 1)
            cmbCategory.Enabled = True
        End If


    End Sub
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim reportName As String = "Heavy Parts"
        Dim reportCol As String = ""
        ' Used as the amount subtracted from the column count for the last exported column: 2
        ' leaves out the final column (the repeated item ID added by loadList), and 1 includes it.
        Dim ExportOriginalID As String = 2
        If MsgBox("Include original itemID column for updating itemID values?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ExportOriginalID = 1
        End If
        ' Local array for the export only; it is sized for every LV1 column, so a column left out
        ' by the loop stays Nothing.
        Dim parts(PartsList.Count - 1, LV1.Columns.Count - 1) As String

        For i = 0 To PartsList.Count - 1
            ' With 18 columns in LV1, answering No exports columns 0 to 16, and answering Yes
            ' exports 0 to 17, adding the original item ID used by the import to rename parts.
            For j As Integer = 0 To LV1.Columns.Count - ExportOriginalID
                ' The header line is built once, while the first row is being copied.
                If i = 0 Then
                    If j > 0 Then reportCol &= ","
                    reportCol &= LV1.Columns(j).Text
                End If
                ' Column 0 is the item's own Text; later columns come from SubItems, whose index
                ' matches the column index because SubItems(0) is the item text.
                If j = 0 Then parts(i, j) = PartsList(i).Text
                If j > 0 Then parts(i, j) = PartsList(i).SubItems(j).Text


            Next
        Next


        writeCSV(reportName, reportCol, parts, True, True)

    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        ' Counters for the summary message and the log entry; the two success counters together
        ' with lineErrors also give the line number shown in a row error.
        Dim itemsUpdated As Single = 0
        Dim itemsInserted As Single = 0
        Dim lineErrors As Single = 0
        Dim originalID As String = ""
        Dim filePath As String = ""

        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.Filter = "CSV Data|*.csv"
        fd.Title = "Select File"
        fd.ShowDialog()
        filePath = fd.FileName
        If filePath <> "" Then


            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(filePath)
            MyReader.Delimiters = New String() {","}
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            ' The first line is read raw and split on commas just to count its columns. It is
            ' consumed, so the data rows start on the second line.
            Dim CreatedBy As String = MyReader.ReadLine
            Dim fields() As String = CreatedBy.Split(",")
            ' Files with 16 to 18 columns in that first line are accepted. Any other count skips
            ' all rows silently, yet the summary message below still appears with zero counts.
            If fields.Length > 15 And fields.Length <= 18 Then
                While Not MyReader.EndOfData
                    '= Use FileIO.TextFieldParser 
                    '= just to read each line and store on an array
                    'get each line field
                    Dim currentRow() As String = MyReader.ReadFields
                    Dim itemID, desc, oldDesc, UOM, price, internalID, flag, WEIGHT As String
                    Dim type, uomVal, uom2val, uom3, uom3val As String
                    Dim catID, colID As Object
                    Dim wip, excavateCost As String
                    ' Fixed column order: 0 item ID, 1 description, 2 old description, 3 UOM, 4
                    ' price, 5 internal ID, 6 category, 7 color, 8 flag, 9 UOM value, 10 weight,
                    ' 11 type (UOM2), 12 UOM2 value, 13 UOM3, 14 UOM3 value, 15 WIP, 16 cost.
                    itemID = currentRow(0)
                    desc = currentRow(1)
                    oldDesc = currentRow(2)
                    UOM = currentRow(3)
                    price = currentRow(4)
                    internalID = currentRow(5)
                    catID = currentRow(6)
                    colID = currentRow(7)
                    flag = currentRow(8)
                    uomVal = currentRow(9)
                    WEIGHT = currentRow(10)
                    type = currentRow(11)
                    uom2val = currentRow(12)
                    uom3 = currentRow(13)
                    uom3val = currentRow(14)
                    wip = currentRow(15)
                    excavateCost = currentRow(16)
                    ' An 18th column carries the item ID the part had when exported; without it,
                    ' the row's own item ID is used as the original.
                    If currentRow.Length > 17 Then
                        originalID = currentRow(17)
                    Else
                        originalID = currentRow(0)
                    End If

                    ' Only these eight fields are required. Flag, type, UOM values, UOM3 and cost
                    ' may be blank; a non-programmer's export carries a blank cost.
                    If itemID <> "" And desc <> "" And oldDesc <> "" And UOM <> "" And price <> "" And internalID <> "" And WEIGHT <> "" And wip <> "" Then


                        ' Blank category or color is stored as a database null; otherwise the text
                        ' must parse as an integer.
                        If catID = "" Then
                            catID = DBNull.Value
                        Else
                            catID = CInt(catID)
                        End If

                        If colID = "" Then
                            colID = DBNull.Value
                        Else
                            colID = CInt(colID)
                        End If


                        'assign default values if empty
                        Dim weightVal As Single = 1
                        Dim uom2valint As Single = 1
                        Dim uom3valint As Single = 1
                        ' Price, internal ID and weight go through VB's implicit conversion, so
                        ' they must contain numeric text. UOM values left blank default to 1.
                        Dim priceDbl As Double = price
                        Dim internalIDint As Single = CInt(internalID)
                        Dim weightdbl As Double = WEIGHT
                        If uomVal <> "" Then weightVal = uomVal
                        If uom2val <> "" Then uom2valint = uom2val
                        If uom3val <> "" Then uom3valint = uom3val

                        ' The part is first looked up by the row's item ID. If that is not found,
                        ' it is looked up by the original ID, so a row whose item ID was edited in
                        ' the spreadsheet still matches its existing part.
                        Dim doesItemIDExist() As String = dbGetPartinfo(itemID)
                        If doesItemIDExist(0) Is Nothing And originalID <> "" Then doesItemIDExist = dbGetPartinfo(originalID) 'Check by originalID if provided
                        ' A blank cost keeps the stored cost of an existing part.
                        If excavateCost = "" Then excavateCost = doesItemIDExist(16)

                        ' A found part is updated and a missing one is inserted. When an original
                        ' ID is present, the update is keyed on it, so the item ID itself can be
                        ' changed to the new value.
                        If Not doesItemIDExist(0) Is Nothing Then
                            'Update part
                            If originalID = "" Then
                                'IF originalID is false then itemID=originalID so check against itemID
                                dbUpdatePart(itemID, itemID, desc, oldDesc, UOM, priceDbl, internalIDint, catID, colID, flag, weightVal, weightdbl, type, uom2valint, uom3, uom3valint, wip, excavateCost)
                                itemsUpdated += 1
                            Else
                                'originalID is True, check using original ID
                                If dbGetPartinfo(doesItemIDExist(0)) IsNot Nothing Then
                                    'originalID exists
                                    dbUpdatePart(originalID, itemID, desc, oldDesc, UOM, priceDbl, internalIDint, catID, colID, flag, weightVal, weightdbl, type, uom2valint, uom3, uom3valint, wip, excavateCost)
                                    itemsUpdated += 1
                                End If
                            End If

                        Else
                            'Insert Part
                            dbAddPart(itemID, desc, oldDesc, UOM, priceDbl, internalIDint, catID, colID, flag, weightVal, weightdbl, type, uom2valint, uom3, uom3valint, wip, excavateCost)
                            itemsInserted += 1
                        End If

                    Else
                        Dim errorMsg As String
                        Dim missingValues As New List(Of String)
                        ' A trailing "Created By:" row written by the export is skipped; Finished
                        ' sits at the end of the loop body, so GoTo Finished moves on to the next
                        ' row rather than leaving the loop.
                        If itemID = "Created By:" Then GoTo Finished
                        If itemID = "" Then missingValues.Add("ID")
                        If desc = "" Then missingValues.Add("Desc")
                        If oldDesc = "" Then missingValues.Add("oldDesc")
                        If UOM = "" Then missingValues.Add("UOM")
                        If price = "" Then missingValues.Add("Price")
                        If internalID = "" Then missingValues.Add("internal ID")
                        If WEIGHT = "" Then missingValues.Add("Weight")
                        If wip = "" Then missingValues.Add("WIP")
                        ' A row with all eight required fields blank is treated as an empty line
                        ' and skipped silently.
                        If missingValues.Count = 8 Then GoTo Finished
                        errorMsg = String.Format("The following fields are missing from Line item {0}: {1}{2}", itemsInserted + itemsUpdated + lineErrors + 2, vbNewLine, vbNewLine)
                        For i = 0 To missingValues.Count - 1
                            errorMsg &= String.Format("{0} {1}", missingValues(i), vbNewLine)
                        Next
                        MsgBox(errorMsg, MsgBoxStyle.Critical, "Error")
                        lineErrors += 1
                    End If
Finished:
                End While
            End If
            End Using
            ' The import is logged only when at least one row was written; the summary box is
            ' shown in every case once a file was chosen.
            If itemsUpdated > 0 Or itemsInserted > 0 Then
                logScan("200", "CSV Data imported to Heavy Parts Table", String.Format("{0} records updated, {1} records inserted, {2} Encountered Errors and could not be read", itemsUpdated, itemsInserted, lineErrors))
            End If
            MsgBox(String.Format("CSV Data Successfully imported to Heavy Parts Table.{0}{1}{2} records updated{3}{4}{5} records inserted{6}{7}{8} Encountered Errors and could not be read", vbNewLine, vbNewLine, itemsUpdated, vbNewLine, vbNewLine, itemsInserted, vbNewLine, vbNewLine, lineErrors), MsgBoxStyle.OkOnly, "Import Success")
        End If


    End Sub
    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click

        ' The part is looked up again so the confirmation and the delete use the stored item ID.
        Dim p() As String = dbGetPartinfo(LV1.SelectedItems(0).Text)
        Dim msg As String = String.Format("Permanently delete {0}?", p(0))
        If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        dbDeletePart(p(0))
        ' The log entry is keyed by the deleted item ID.
        logScan("200", p(0), "Part Deleted")
        loadList()
    End Sub
    Private Sub mnuCopy_Click(sender As Object, e As EventArgs) Handles mnuCopy.Click
        ' On a copy the selected part's values fill the form, but copied is set first, so
        ' populatePart skips saveTags and the earlier baseline Tags stay as they were.
        selectedPart = dbGetPartinfo(LV1.SelectedItems(0).Text)
        copied = LV1.SelectedItems(0).Text
        populatePart()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' validateForm returns True to stop the save, whether from a failed check or a No at the
        ' final confirmation.
        If validateForm() Then Exit Sub
        Dim catID, colID As Object
        catID = DBNull.Value
        colID = DBNull.Value
        ' Saves only when a loaded part was edited or when there is no baseline item ID (a new or
        ' copied part); an unedited loaded part just reloads the list.
        If changed() Or txtItemID.Tag = "" Then
            Dim weightVal As Single = 1
            Dim uom2valint As Single = 1
            Dim uom3valint As Single = 1
            Dim wipFlag As Single = 0
            If ckWip.Checked = True Then wipFlag = 1
            ' Category combo index 0 means none (null). Other indexes are stored one lower, e.g.
            ' index 4 saves category 3, matching the +1 that populatePart and saveTags apply when
            ' loading.
            If cmbCategory.SelectedIndex > 0 Then catID = cmbCategory.SelectedIndex - 1
            ' Color indexes above 0 are stored as they are, and index 0 saves a null color.
            If cmbColor.SelectedIndex > 0 And cmbColor.SelectedIndex <> -1 Then colID = cmbColor.SelectedIndex
            Dim priceDbl As Double = txtPrice.Text
            ' Cost, like price, has already passed the numeric check in validateForm before these
            ' conversions.
            Dim exvateCost As Double = txtCost.Text
            Dim internalIDint As Single = CInt(txtInternalID.Text)
            Dim weightdbl As Single = txtWeight.Text
            If txtUOMVal.Text <> "" Then weightVal = txtUOMVal.Text
            If txtUOM2Val.Text <> "" Then uom2valint = CInt(txtUOM2Val.Text)
            If txtUOM3Val.Text <> "" Then uom3valint = CInt(txtUOM3Val.Text)
            If changed() Then
                ' The update is keyed on the item ID from the baseline Tag, so a changed item ID
                ' renames the part.
                dbUpdatePart(txtItemID.Tag, txtItemID.Text, txtDesc.Text, txtOldDesc.Text, cmbUOM.Text, priceDbl, internalIDint, catID, colID, txtFlag.Text, weightVal, weightdbl, cmbUOM2.Text, uom2valint, cmbUOM3.Text, uom3valint, wipFlag, exvateCost)
                ' logChanges runs after the update but before any Tag is refreshed, so it still
                ' compares the new values with the values as loaded.
                logChanges()
            ElseIf txtItemID.Tag = "" Then
                dbAddPart(txtItemID.Text, txtDesc.Text, txtOldDesc.Text, cmbUOM.Text, priceDbl, internalIDint, catID, colID, txtFlag.Text, weightVal, weightdbl, cmbUOM2.Text, uom2valint, cmbUOM3.Text, uom3valint, wipFlag, exvateCost)
                If copied = "" Then
                    logScan("200", txtItemID.Text, "New part Added")
                Else
                    ' A copied part is logged under the source part's ID, recording both item IDs.
                    logScan("200", copied, String.Format("{0} copied from {1}", txtItemID.Text, copied))
                End If

            End If

        End If
        loadList()


    End Sub
    Private Sub cmbColorFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbColorFilter.SelectedIndexChanged
        loadList()
    End Sub
    Private Sub cmbCategoryFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoryFilter.SelectedIndexChanged
        loadList()
    End Sub
    ''' <summary>
    ''' Each keystroke restarts Timer1, and the label turns gray while a search is pending. The list
    ''' reloads only once typing pauses for a full timer interval.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Timer1.Stop()
        Label18.ForeColor = Color.Gray
        Timer1.Start()

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Label18.ForeColor = Color.Black
        loadList()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure with a message. Returning False
    ''' means the user confirmed and the save may go ahead.
    ''' </summary>
    Private Function validateForm() As Boolean
        If txtItemID.Text = "" Then
            MsgBox("Item ID is required")
            Return True
        End If
        ' For a new part, an item ID that already exists blocks the insert; the user may instead
        ' load that part for editing.
        If txtItemID.Tag = "" Then
            If dbGetPartinfo(txtItemID.Text)(0) IsNot Nothing Then
                Dim msg As String = String.Format("Item ID already exists {0}{1}Edit Item?", vbNewLine, vbNewLine)
                If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    selectedPart = dbGetPartinfo(txtItemID.Text)
                    populatePart()
                End If
                Return True
            End If
        End If
        If txtDesc.Text = "" Then
            MsgBox("Description is required")
            Return True
        End If
        If txtOldDesc.Text = "" Then
            MsgBox("Old Desc is required")
            Return True
        End If
        If cmbUOM.SelectedIndex = -1 Then
            MsgBox("UOM is required")
            If txtPrice.Text = "" Then MsgBox("Price is required")
            Return True
        End If
        If txtInternalID.Text = "" Then
            MsgBox("Internal ID is required")
            Return True
        End If
        If txtWeight.Text = "" Then
            MsgBox("Weight is required")
            Return True
        End If
        ' Color index 8 is rejected outright.
        If cmbColor.SelectedIndex = 8 Then
            MsgBox("Platinum color is obsolete.")
            Return True
        End If

        If Not IsNumeric(txtPrice.Text) Then
            MsgBox("Price must be Numeric")
            Return True
        End If
        If Not IsNumeric(txtCost.Text) Then
            MsgBox("Cost must be Numeric")
            Return True
        End If
        If Not IsNumeric(txtInternalID.Text) Then
            MsgBox("Internal ID must be Numeric")
            Return True
        End If
        ' The three UOM value fields may be left blank, since the save substitutes 1; filled ones
        ' must be numeric.
        If Not IsNumeric(txtUOMVal.Text) And txtUOMVal.Text <> "" Then
            MsgBox("UOM Val must be Numeric")
            Return True
        End If
        If Not IsNumeric(txtWeight.Text) Then
            MsgBox("Weight must be Numeric")
            Return True
        End If
        If Not IsNumeric(txtUOM2Val.Text) And txtUOM2Val.Text <> "" Then
            MsgBox("UOM 2 Val must be Numeric")
            Return True
        End If
        If Not IsNumeric(txtUOM3Val.Text) And txtUOM3Val.Text <> "" Then
            MsgBox("UOM 3 Val must be Numeric")
            Return True
        End If


        ' The final confirmation is the only way validateForm returns False.
        If MsgBox(String.Format("Are you sure you want to add/change part {0}?", txtItemID.Text), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Return False
        Else
            Return True
        End If


    End Function

    ''' <summary>
    ''' Only a part loaded with a baseline (non-empty txtItemID.Tag) can count as changed. Each
    ''' field's Tag is compared with its current value, and category, color and WIP are compared by
    ''' index or checked state.
    ''' </summary>
    Private Function changed() As Boolean
        If txtItemID.Tag <> "" Then
            If _
            txtItemID.Tag <> txtItemID.Text Or txtDesc.Tag <> txtDesc.Text Or txtOldDesc.Tag <> txtOldDesc.Text _
            Or txtPrice.Tag <> txtPrice.Text Or txtInternalID.Tag <> txtInternalID.Text _
            Or txtWeight.Tag <> txtWeight.Text Or txtFlag.Tag <> txtFlag.Text Or cmbUOM2.Tag <> cmbUOM2.Text _
            Or txtUOMVal.Tag <> txtUOMVal.Text Or txtUOM2Val.Tag <> txtUOM2Val.Text Or cmbUOM3.Tag <> cmbUOM3.Text Or txtUOM3Val.Tag <> txtUOM3Val.Text _
            Or cmbUOM.Tag <> cmbUOM.Text Or cmbCategory.SelectedIndex <> cmbCategory.Tag Or cmbColor.SelectedIndex <> cmbColor.Tag Or ckWip.Checked <> ckWip.Tag Or txtCost.Text <> txtCost.Tag Then Return True

        End If
        Return False
    End Function
    ''' <summary>
    ''' Writes one log entry per field that differs from its baseline. The item ID change is logged
    ''' under the old ID, and every other entry is logged under the current one.
    ''' </summary>
    Private Sub logChanges()
        If changed() Then

            If txtItemID.Tag <> txtItemID.Text Then logScan("200", txtItemID.Tag, String.Format("Part ItemID changed from {0} to {1}", txtItemID.Tag, txtItemID.Text))
            If txtDesc.Tag <> txtDesc.Text Then logScan("200", txtItemID.Text, "Part description changed")
            If txtOldDesc.Tag <> txtOldDesc.Text Then logScan("200", txtItemID.Text, String.Format("OldDesc changed from {0} to {1}", txtOldDesc.Tag, txtOldDesc.Text))
            If txtPrice.Tag <> txtPrice.Text Then logScan("200", txtItemID.Text, String.Format("Price changed from {0} to {1}", txtPrice.Tag, txtPrice.Text))
            If txtCost.Tag <> txtCost.Text Then logScan("200", txtItemID.Text, String.Format("Cost changed from {0} to {1}", txtCost.Tag, txtCost.Text))
            If txtInternalID.Tag <> txtInternalID.Text Then logScan("200", txtItemID.Text, String.Format("Internal ID changed from {0} to {1}", txtInternalID.Tag, txtInternalID.Text))
            If txtWeight.Tag <> txtWeight.Text Then logScan("200", txtItemID.Text, String.Format("Weight changed from {0} to {1}", txtWeight.Tag, txtWeight.Text))
            If txtFlag.Tag <> txtFlag.Text Then logScan("200", txtItemID.Text, String.Format("Flag_H_S changed from {0} to {1}", txtFlag.Tag, txtFlag.Text))
            If cmbUOM2.Tag <> cmbUOM2.Text Then logScan("200", txtItemID.Text, String.Format("UOM2 changed from {0} to {1}", cmbUOM2.Tag, cmbUOM2.Text))
            If txtUOMVal.Tag <> txtUOMVal.Text Then logScan("200", txtItemID.Text, String.Format("UOM Val changed from {0} to {1}", txtUOMVal.Tag, txtUOMVal.Text))
            If txtUOM2Val.Tag <> txtUOM2Val.Text Then logScan("200", txtItemID.Text, String.Format("UOM2 Val changed from {0} to {1}", txtUOM2Val.Tag, txtUOM2Val.Text))
            If cmbUOM3.Tag <> cmbUOM3.Text Then logScan("200", txtItemID.Text, String.Format("UOM3 changed from {0} to {1}", cmbUOM3.Tag, cmbUOM3.Text))
            If txtUOM3Val.Tag <> txtUOM3Val.Text Then logScan("200", txtItemID.Text, String.Format("UOM3 Val changed from {0} to {1}", txtUOM3Val.Tag, txtUOM3Val.Text))
            If ckWip.Checked <> ckWip.Tag Then logScan("200", txtItemID.Text, String.Format("Wip flag changed from {0} to {1}", ckWip.Tag, ckWip.Checked))
            If cmbUOM.Tag <> cmbUOM.Text Then logScan("200", txtItemID.Text, String.Format("UOM changed from {0} to {1}", cmbUOM.Tag, cmbUOM.Text))

            ' Category is logged as the combo index, which is the stored category plus one.
            If cmbCategory.Tag <> cmbCategory.SelectedIndex Then logScan("200", txtItemID.Text, String.Format("Group Code changed from {0} to {1}", cmbCategory.Tag, cmbCategory.SelectedIndex))
            If cmbColor.Tag <> cmbColor.SelectedIndex Then logScan("200", txtItemID.Text, String.Format("Color Code changed from {0} to {1}", cmbColor.Tag, cmbColor.SelectedIndex))

        End If
    End Sub
    Private Sub loadList()
        ' Skips loading while either filter has no selection, as happens during form load.
        If cmbColorFilter.SelectedIndex = -1 Or cmbCategoryFilter.SelectedIndex = -1 Then Exit Sub
        LV1.Items.Clear()

        ' The combo indexes of the filters are passed as filter values.
        parts = dbPartsMaintainence(txtSearch.Text, cmbColorFilter.SelectedIndex, cmbCategoryFilter.SelectedIndex)
        Dim lvList As New List(Of ListViewItem)

        For i = 0 To UBound(parts, 1)

            If Part Is Nothing = False Then

                Dim lvItm As New ListViewItem(parts(i, 0))
                lvItm.SubItems.Add(parts(i, 1))
                lvItm.SubItems.Add(parts(i, 2))
                lvItm.SubItems.Add(parts(i, 3))
                lvItm.SubItems.Add(parts(i, 4))
                lvItm.SubItems.Add(parts(i, 5))
                lvItm.SubItems.Add(parts(i, 6))
                lvItm.SubItems.Add(parts(i, 7))
                lvItm.SubItems.Add(parts(i, 8))
                lvItm.SubItems.Add(parts(i, 9))
                lvItm.SubItems.Add(parts(i, 10))
                lvItm.SubItems.Add(parts(i, 11))
                lvItm.SubItems.Add(parts(i, 12))
                lvItm.SubItems.Add(parts(i, 13))
                lvItm.SubItems.Add(parts(i, 14))
                lvItm.SubItems.Add(parts(i, 15))
                ' The cost value is shown only to programmers. Other users get a blank cost
                ' subitem, so the repeated item ID below stays in column 17.
                If Programmer() Then lvItm.SubItems.Add(parts(i, 16)) Else lvItm.SubItems.Add("")
                ' The item ID is repeated as the last column; the export can include it as the
                ' original ID that the import uses to match renamed parts.
                lvItm.SubItems.Add(parts(i, 0))
                LV1.Items.Add(lvItm)
                lvList.Add(lvItm)
            End If

        Next
        ' PartsList is replaced only after the whole query has been read, so the export sees the
        ' same rows as the list.
        PartsList.Clear()
        PartsList.AddRange(lvList)
        lblCount.Text = String.Format("{0} Parts", LV1.Items.Count)

    End Sub

    ''' <summary>
    ''' Records the values as loaded from selectedPart so that changed() and logChanges can tell
    ''' what the user edited. It is called only when the part is not a copy.
    ''' </summary>
    Private Sub saveTags()

        txtItemID.Tag = selectedPart(0)
        txtDesc.Tag = selectedPart(1)
        txtOldDesc.Tag = selectedPart(2)
        txtPrice.Tag = selectedPart(4)
        txtCost.Tag = selectedPart(16)
        txtInternalID.Tag = selectedPart(5)
        txtWeight.Tag = selectedPart(10)
        txtFlag.Tag = selectedPart(8)
        cmbUOM2.Tag = selectedPart(11)
        txtUOMVal.Tag = selectedPart(9)
        txtUOM2Val.Tag = selectedPart(12)
        cmbUOM3.Tag = selectedPart(13)
        txtUOM3Val.Tag = selectedPart(14)
        cmbUOM.Tag = selectedPart(3)
        ' Category Tag holds the expected combo index, the stored value plus one, with 0 for none;
        ' this matches how populatePart sets the combo.
        If selectedPart(6) <> "" Then
            cmbCategory.Tag = CDbl(selectedPart(6)) + 1
        Else
            cmbCategory.Tag = 0
        End If
        If selectedPart(7) <> "" Then
            cmbColor.Tag = selectedPart(7)
        Else
            cmbColor.Tag = 0
        End If
        ' Reads the item ID already placed in the text box by populatePart, so it must run after
        ' that.
        If _Left(txtItemID.Text, 1) = "_" Then
            ckDisable.Tag = True
        Else
            ckDisable.Tag = False
        End If
        ' A WIP value of 1 means checked, and any other value means unchecked.
        If selectedPart(15) = 1 Then
            ckWip.Tag = True
        Else
            ckWip.Tag = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the edit controls from selectedPart. Blank UOM fields select the first combo entry. A
    ''' disabled item ID (leading underscore) forces the category to none even if one is stored.
    ''' </summary>
    Private Sub populatePart()

        ' Setting the item ID fires txtItemID_TextChanged, which may tick Disable or WIP; the
        ' later assignments here set both boxes explicitly from the record.
        txtItemID.Text = selectedPart(0)
        txtDesc.Text = selectedPart(1)
        txtOldDesc.Text = selectedPart(2)
        txtPrice.Text = selectedPart(4)
        txtCost.Text = selectedPart(16)
        txtInternalID.Text = selectedPart(5)
        txtWeight.Text = selectedPart(10)
        txtFlag.Text = selectedPart(8)
        txtUOMVal.Text = selectedPart(9)
        txtUOM2Val.Text = selectedPart(12)
        txtUOM3Val.Text = selectedPart(14)
        If selectedPart(3) <> "" Then
            cmbUOM.Text = selectedPart(3)
        Else
            cmbUOM.SelectedIndex = 0
        End If
        If selectedPart(11) <> "" Then
            cmbUOM2.Text = selectedPart(11)
        Else
            cmbUOM2.SelectedIndex = 0
        End If
        If selectedPart(13) <> "" Then
            cmbUOM3.Text = selectedPart(13)
        Else
            cmbUOM3.SelectedIndex = 0
        End If
        If selectedPart(6) <> "" Then
            cmbCategory.SelectedIndex = CDbl(selectedPart(6)) + 1
        Else
            cmbCategory.SelectedIndex = 0
        End If
        If selectedPart(7) <> "" Then
            cmbColor.SelectedIndex = CInt(selectedPart(7))
        Else
            cmbColor.SelectedIndex = 0
        End If
        If _Left(txtItemID.Text, 1) = "_" Then
            ckDisable.Checked = True
            cmbCategory.SelectedIndex = 0

        Else
            ckDisable.Checked = False
        End If
        If selectedPart(15) = 1 Then
            ckWip.Checked = True
        Else
            ckWip.Checked = False
        End If
        ' For a copy, the Tags are not set from the copied values, so the copy is not treated as
        ' the stored state of an existing part.
        If copied = "" Then saveTags()

    End Sub

    Private Sub lblPartHistoryReport_DoubleClick(sender As Object, e As EventArgs) Handles lblPartHistoryReport.DoubleClick
        Dim reportName As String = "Part Changes"
        Dim reportCol As String = "Date/time_150, item code_150, Event_450, Changed By_100"
        Dim parts(,) As String
        ' The history is fetched for the item ID as loaded (its Tag), not for any edited text.
        parts = dbPartChangeReport(txtItemID.Tag)
        ShowReport(reportName, reportCol, parts)
    End Sub

    ''' <summary>
    ''' A leading underscore ticks Disable. The prefixes W, D or GS tick WIP. Neither box is ever
    ''' cleared here, so typing another prefix leaves its earlier state.
    ''' </summary>
    Private Sub txtItemID_TextChanged(sender As Object, e As EventArgs) Handles txtItemID.TextChanged
        If _Left(txtItemID.Text, 1) = "_" Then
            ckDisable.Checked = True
        ElseIf _Left(txtItemID.Text, 1) = "W" Or _Left(txtItemID.Text, 1) = "D" Or _Left(txtItemID.Text, 2) = "GS" Then
            ckWip.Checked = True
        End If
    End Sub
End Class
