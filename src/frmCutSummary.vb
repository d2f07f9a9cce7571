' Shows configurations filtered by location, months back, product and color, and builds an
' extrusion cut list from their bills of materials. Submit runs loadConfigs, which fills LoadList
' and the ListView; LoadList then feeds both the CSV export and the cut-list buttons. A cut-list
' button stores its tag in SD, reads each configuration's BOM through readBomExtrusions, and
' merges cuts in addToCutList. cleanCutList then filters by the matching minimum quantity and
' sorts before the report is shown. Minimum quantities are read from the registry on load and
' written back on close.
Imports System.ComponentModel

Public Class frmCutSummary

    Private frmLoaded As Boolean
    ''' <summary>
    ''' Rows from dbConfigCutSummary with columns indexed by Col; replaced on every successful load.
    ''' </summary>
    Private configs(,) As String

    ''' <summary>
    ''' Holds the ListViewItems of the last load; the export and the cut-list runs read this rather
    ''' than LV1.
    ''' </summary>
    Private LoadList As New List(Of ListViewItem)
    ''' <summary>
    ''' Set on right-click in LV1 and read later by the copy-cell menu item.
    ''' </summary>
    Private hit As ListViewHitTestInfo

    ''' <summary>
    ''' Loaded once when the form is created; column 0 is matched against BOM part numbers and
    ''' column 1 becomes the cut-list description.
    ''' </summary>
    Private extList(,) As String = dbExtList_Parts()
    ''' <summary>
    ''' Each check-combo item's index equals its position in this array.
    ''' </summary>
    Private prods() As String = {"Pacific Series", "Direct Glass", "Niagara", "Atlantic Series", "Atl-Hybrid Series", "Caribbean Series", "Car-Hybrid Series", "Gulf Series", "EuroBypass", "EuroGlide"}
    Private colrs() As String = {"Silver", "Brushed Nickel", "Dark Anodized", "Oil-Rubbed Bronze", "Matte Black", "Polished Nickel", "Brushed Bronze", "Satin Brass"}

    ''' <summary>
    ''' Set from the clicked button's Tag ("Door", "Setup" or "Both"); readBomExtrusions and
    ''' cleanCutList both branch on it, so it must be set before they run.
    ''' </summary>
    Private SD As String = ""   ' Setup or Door specify

    ''' <summary>
    ''' Column positions in the configs rows and in the ListView subitems.
    ''' </summary>
    Enum Col As Integer
        serial
        qty
        buildAt
        product
        customer
        color
    End Enum
    ''' <summary>
    ''' Column positions of the array built in cleanCutList, also used as its sort keys.
    ''' </summary>
    Enum cutLst As Integer
        part
        desc
        qty
        cut
        cmt
        clr
    End Enum
    Public Class cList
        Public part, Desc, cut, cmt As String
        Public qty As Single
        Public clr As String
    End Class

    ''' <summary>
    ''' Enter moves focus to the next control, and suppressing the key keeps the focused control
    ''' from also handling it.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        loadProducts()
        loadColors()
        setLV_row_Height(LV1, 25)
        ' Each minimum cut quantity defaults to "10" when no registry value exists.
        minD.Text = readReg("QEC_MinCutD", "10")
        minS.Text = readReg("QEC_MinCutS", "10")
        minB.Text = readReg("QEC_MinCutB", "10")
    End Sub
    Private Sub loadProducts()
        ckcmbProd.Items.Clear()
        For i As Integer = 0 To prods.Length - 1
            Dim item As New CheckComboItem(prods(i), i)
            ckcmbProd.Items.Add(item)
        Next
        ckcmbProd.Text = ""
    End Sub
    Private Sub loadColors()
        ckcmbColr.Items.Clear()
        For i As Integer = 0 To colrs.Length - 1
            Dim item As New CheckComboItem(colrs(i), i)
            ckcmbColr.Items.Add(item)
        Next
        ckcmbColr.Text = ""
    End Sub
    ''' <summary>
    ''' Selecting the first entries raises SelectedValueChanged, whose handler only recolors the
    ''' button; frmLoaded is set afterwards, so nothing loads until Submit.
    ''' </summary>
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        cmbLoc.SelectedIndex = 0
        cmbMo.SelectedIndex = 0
        frmLoaded = True
        ' Lime marks filters changed since the last load; a successful loadConfigs resets it to
        ' the system color.
        btnSubmit.BackColor = Color.Lime
    End Sub
    Private Sub cmb_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbLoc.SelectedValueChanged, cmbMo.SelectedValueChanged
        btnSubmit.BackColor = Color.Lime
    End Sub
    Private Sub ckcmbProd_DropDownClosed(sender As Object, e As EventArgs) Handles ckcmbProd.DropDownClosed, ckcmbColr.DropDownClosed
        btnSubmit.BackColor = Color.Lime
    End Sub
    ''' <summary>
    ''' Saves whatever text is in the boxes, numeric or not, for the next session.
    ''' </summary>
    Private Sub frmCutSummary_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        writeReg("QEC_MinCutD", minD.Text)
        writeReg("QEC_MinCutS", minS.Text)
        writeReg("QEC_MinCutB", minB.Text)
    End Sub
    Private Sub submit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        loadConfigs()
    End Sub
    Private Sub loadConfigs()
        ' Blocks loading before Shown has set the combo selections.
        If Not frmLoaded Then Exit Sub
        Try
            Dim dt As Date = Today
            ' The month count is subtracted from today; "3" gives the date three months earlier,
            ' passed as a short date string.
            dt = dt.AddMonths(CInt(-dbl(cmbMo.Text)))
            Dim sdt As String = dt.ToShortDateString
            Dim Products As String = ckcmbProd.Text
            Dim Colors As String = ckcmbColr.Text
            configs = dbConfigCutSummary(cmbLoc.Text, sdt, Products, Colors)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Cut Summary")
            Exit Sub
        End Try
        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' Paints "LOADING" before the loop runs on the UI thread.
        Me.Refresh()
        Dim listItems As New List(Of ListViewItem)
        ' UBound reads the first dimension, so one ListViewItem is built per row.
        For i As Integer = 0 To UBound(configs)
            Dim v As New ListViewItem(configs(i, Col.serial))
            With v
                .SubItems.Add(configs(i, Col.qty))
                .SubItems.Add(configs(i, Col.buildAt))
                .SubItems.Add(configs(i, Col.product))
                .SubItems.Add(configs(i, Col.customer))
                .SubItems.Add(configs(i, Col.color))
            End With
            listItems.Add(v)
        Next
        LoadList.Clear()
        LoadList.AddRange(listItems)
        ' colorEveryOther is what actually moves LoadList into LV1.
        colorEveryOther()
        lblProgress.Text = "Progress"
        ' btnCutList_Click reads this count back for its run-time estimate.
        lblCount.Text = LV1.Items.Count
        btnSubmit.BackColor = SystemColors.Control
    End Sub
    ''' <summary>
    ''' A details ListView's row height follows its small image list, so a 1-pixel-wide image of
    ''' height ht sets the row height.
    ''' </summary>
    Private Sub setLV_row_Height(ByRef lv As ListView, ht As Integer)
        Dim imgList As New ImageList
        imgList.ImageSize = New Size(1, ht)
        lv.SmallImageList = imgList
    End Sub
    ''' <summary>
    ''' Reloads LV1 from LoadList and shades every third row (index 0, 3, 6…) light blue, the rest
    ''' white.
    ''' </summary>
    Private Sub colorEveryOther()
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray())
        For i As Integer = 0 To LV1.Items.Count - 1
            If i Mod 3 = 0 Then
                LV1.Items(i).BackColor = Color.LightSkyBlue
            Else
                LV1.Items(i).BackColor = Color.White
            End If
            ' Makes the row color cover all subitems.
            LV1.Items(i).UseItemStyleForSubItems = True
        Next
    End Sub

    Private Sub btnExpBom_Click(sender As Object, e As EventArgs) Handles btnExpBom.Click
        '------------------------------------------------------------
        Dim Title As String = "Logistics Report"
        Dim headers As String = ""
        ' Exports LoadList, not the visible LV1 items.
        Dim lv_object(,) As String = New String(LoadList.Count - 1, LV1.Columns.Count - 1) {}
        For ii As Integer = 0 To LV1.Columns.Count - 1
            ' The header line is the column captions joined with commas.
            If ii > 0 Then headers &= ","
            headers &= LV1.Columns(ii).Text
        Next
        For i As Integer = 0 To LoadList.Count - 1
            For ii As Integer = 0 To LV1.Columns.Count - 1
                If ii = 0 Then
                    lv_object(i, ii) = LoadList(i).Text
                End If
                If ii > 0 Then
                    lv_object(i, ii) = LoadList(i).SubItems.Item(ii).Text
                End If
            Next
        Next
        writeCSV(Title, headers, lv_object, True, False)
    End Sub

    Private Sub btnCutList_Click(sender As Object, e As EventArgs) Handles btnCutsD.Click, btnCutsS.Click, btnCutsB.Click
        SD = sender.tag
        ' Estimate from lblCount: 1000 rows gives 1000/100*7/60 = 1.1667, rounded to 1.2, which
        ' exceeds 1 and asks to continue; 600 rows gives 0.7 and runs without asking.
        Dim mins As Single = dbl(lblCount.Text) / 100 * 7 / 60
        mins = Math.Round(mins, 1)
        If mins > 1 Then
            Dim temp As Integer = MsgBox(String.Format("Run time approximately {0} min", mins), MsgBoxStyle.OkCancel, "Continue ?")
            If temp = MsgBoxResult.Cancel Then Exit Sub
        End If
        Dim Title As String = String.Format("Extrusion {0} Cut List Report", SD)
        Dim headers As String = "Item_150,Description_340,Qty_60,$Cut Length_250,$Comment_300"
        Dim cutlist As New List(Of cList)
        For i As Integer = 0 To LoadList.Count - 1
            '---read config
            readBomExtrusions(LoadList(i).Text, extList, cutlist)
            ' Counts from 0, so the last message reads "Reading n-1 of n-1".
            lblProgress.Text = "Reading " & i & " of " & LoadList.Count - 1
            lblProgress.Refresh()
        Next
        Dim dataObj(,) As String = cleanCutList(cutlist)
        lblProgress.Text = "Generating CSV"
        ShowReport(Title, headers, dataObj)
        lblProgress.Text = "Progress"
        Dim uName As String = MyUser(3)
        dbLogPrintEvent(501, "qec_R", String.Format("{0} Cut Summary: {1}| {2} mo| {3}| {4}| {5}", uName, cmbLoc.Text, cmbMo.Text, ckcmbProd.Text, ckcmbColr.Text, SD))
    End Sub
    ''' <summary>
    ''' For each assembly selected by SD, adds an entry for every item whose part appears in
    ''' extlist, starting from the BOM's Qty.
    ''' </summary>
    Private Sub readBomExtrusions(serial As String, extlist(,) As String, ByRef cutlist As List(Of cList))
        Dim bm As qeBOM = loadBOM(serial)
        ' A serial with no BOM contributes nothing.
        If bm Is Nothing Then Exit Sub
        Dim Qty As Integer = bm.Qty
        For ii As Integer = 0 To bm.BomItemCount - 1
            If (SD = "Door" And isDoorAssy(bm(ii).Name)) Or (SD = "Setup" And isSetup(bm(ii).name)) Or (SD = "Both" And (isDoorAssy(bm(ii).Name) Or isSetup(bm(ii).name))) Then
                For iii As Integer = 0 To bm(ii).ItemCount - 1
                    ' Linear scan per BOM item; a part listed twice in extlist is added twice.
                    For iv As Integer = 0 To UBound(extlist)
                        If extlist(iv, 0) = bm(ii).Item(iii).Part Then
                            Dim ins() As String = Split(bm(ii).Item(iii).instruction, ";")
                            Dim sp() As String = Split(bm(ii).Item(iii).Desc, ", ")
                            ' An instruction containing ";" is a list of cuts, each its own entry;
                            ' otherwise the description supplies the cut and the instruction
                            ' becomes the comment.
                            If ins.Length > 1 Then
                                For v As Integer = 0 To ins.Length - 1
                                    Dim cut As String = ins(v).Trim
                                    Dim Q As Integer = Qty
                                    Dim cmt As String = ""
                                    Dim clr As String = clrN(extlist(iv, 0))
                                    ' Text after "**" becomes the comment with the marker kept;
                                    ' "48 **notch" gives cut "48 " and comment "**notch".
                                    If cut.Contains("**") Then
                                        Dim t() As String = Split(cut, "**")
                                        cut = t(0)
                                        cmt = String.Format("**{0}", t(1))
                                    End If
                                    ' "2@ 72" with BOM Qty 3 gives cut "72" and quantity 6; if
                                    ' both prefixes appear the quantity is multiplied by 6.
                                    If cut.Contains("2@ ") Then
                                        cut = cut.Replace("2@ ", "")
                                        Q *= 2
                                    End If
                                    If cut.Contains("3@ ") Then
                                        cut = cut.Replace("3@ ", "")
                                        Q *= 3
                                    End If
                                    addToCutList(cutlist, extlist(iv, 0), extlist(iv, 1), cut, cmt, Q, clr)
                                Next
                            Else
                                ' Only the text of Desc before the first ", " is used.
                                Dim desc As String = sp(0).Trim
                                Dim Q As Integer = Qty
                                Dim cmt As String = bm(ii).item(iii).instruction
                                Dim clr As String = clrN(extlist(iv, 0))
                                ' For these descriptions the instruction holds the cut, so it
                                ' moves into the cut and the comment is cleared.
                                If desc = "LEFT" Or desc = "RIGHT" Or desc = "HEADER" Then
                                    desc = cmt
                                    cmt = ""
                                End If
                                If desc.Contains("2@ ") Then
                                    desc = desc.Replace("2@ ", "")
                                    Q *= 2
                                End If
                                If desc.Contains("3@ ") Then
                                    desc = desc.Replace("3@ ", "")
                                    Q *= 3
                                End If
                                addToCutList(cutlist, extlist(iv, 0), extlist(iv, 1), desc, cmt, Q, clr)
                            End If
                        End If
                    Next
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns a numeric code as a string keyed on the last two characters of the part number, or
    ''' "" for any other suffix; it becomes the report's first sort key.
    ''' </summary>
    Private Function clrN(ByVal part As String) As String
        Dim temp As String = Microsoft.VisualBasic.Right(part, 2)
        If temp = "-S" Then
            Return 1
        ElseIf temp = "SL" Then
            Return 1
        ElseIf temp = "BN" Then
            Return 2
        ElseIf temp = "DA" Then
            Return 3
        ElseIf temp = "RB" Then
            Return 4
        ElseIf temp = "MB" Then
            Return 5
        ElseIf temp = "PN" Then
            Return 6
        ElseIf temp = "BB" Then
            Return 7
        ElseIf temp = "SB" Then
            Return 8
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Entries whose cut equals the description are dropped. Otherwise an existing entry with the
    ''' same part, cut and comment absorbs the quantity, keeping its own description and color; two
    ''' BOMs each adding part X cut "36" qty 2 leave one entry with qty 4.
    ''' </summary>
    Private Sub addToCutList(ByRef cutlist As List(Of cList), part As String, desc As String, cut As String, cmt As String, Qty As Single, clr As String)
        If desc = cut Then Exit Sub
        For i As Integer = 0 To cutlist.Count - 1
            If cutlist(i).part = part And cutlist(i).cut = cut And cutlist(i).cmt = cmt Then
                cutlist(i).qty += Qty
                Exit Sub
            End If
        Next
        Dim item As New cList
        item.part = part
        item.Desc = desc
        item.cut = cut
        item.cmt = cmt
        item.qty = Qty
        item.clr = clr
        cutlist.Add(item)
    End Sub
    ''' <summary>
    ''' Keeps entries with a non-empty cut and a quantity at or above SD's minimum, copies them into
    ''' a six-column array in cutLst order, and sorts it.
    ''' </summary>
    Private Function cleanCutList(cutlist As List(Of cList)) As String(,)
        Dim sortList As New List(Of cList)
        Dim min As Single
        ' If SD matches none of these, min stays 0 and every non-empty cut passes.
        If SD = "Door" Then min = dbl(minD.Text)
        If SD = "Setup" Then min = dbl(minS.Text)
        If SD = "Both" Then min = dbl(minB.Text)
        For i As Integer = 0 To cutlist.Count - 1
            If cutlist(i).cut <> "" Then
                ' With minD "10", a cut totalling 9 is left out and one totalling 10 is kept.
                If dbl(cutlist(i).qty) >= min Then
                    Dim item As New cList
                    item.part = cutlist(i).part
                    item.Desc = cutlist(i).desc
                    item.cut = cutlist(i).cut
                    item.cmt = cutlist(i).cmt
                    item.qty = cutlist(i).qty
                    item.clr = cutlist(i).clr
                    sortList.Add(item)
                End If
            End If
        Next
        ' With no surviving entries the upper bound is -1, giving an array with no rows.
        Dim dataObj(sortList.Count - 1, 5) As String
        For i As Integer = 0 To sortList.Count - 1
            With sortList(i)
                dataObj(i, 0) = .part
                dataObj(i, 1) = .Desc
                dataObj(i, 2) = .qty
                dataObj(i, 3) = .cut
                dataObj(i, 4) = .cmt
                dataObj(i, 5) = .clr
            End With
        Next
        ' Ordered by color code, then part, then cut.
        dataObj = Sort2DimArray(dataObj, False, cutLst.clr, cutLst.part, cutLst.cut) ' str(num, col) Dsc, PN, MP, High
        Return dataObj
    End Function

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Stored so the menu item can still read it after the popup opens.
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub
    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem IsNot Nothing Then
            ' Copies the cell text followed by a space.
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then Beep()
        End If
    End Sub

    Private Sub HelpIcon_Click(sender As Object, e As EventArgs) Handles HelpIcon.Click
        Dim website As String = String.Format("{0}Documents/CutSummary.pdf", url)
        openLink(website)
    End Sub
    Private Sub HelpIcon_MouseEnter(sender As Object, e As EventArgs) Handles HelpIcon.MouseEnter
        ' Hover swaps in the highlighted icon; MouseLeave restores the plain one.
        HelpIcon.Image = My.Resources.Question_on
    End Sub
    Private Sub HelpIcon_MouseLeave(sender As Object, e As EventArgs) Handles HelpIcon.MouseLeave
        HelpIcon.Image = My.Resources.Question
    End Sub

End Class
