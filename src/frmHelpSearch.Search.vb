' Drives a help-file search window: it fills the filter lists, runs searches against the help
' database and shows the hits in LV1, and also backs the add/edit panel for help items. Typing
' restarts Timer1, whose tick calls loadFiles, so a search runs only after a pause in typing.
' loadFiles fills the shared LoadList, and fillListView and colorEveryOther draw it. Rows from the
' database are string arrays in which index 1 is the file type, 2 the file name, 3 the title, 4
' the description, 5 products or video info and 6 the category. The edit panel keeps each
' control's last loaded value in its Tag so the reset button can restore it, and the cancel button
' clears those Tags.
Partial Public Class frmHelpSearch
    Inherits System.Windows.Forms.Form

    Private Sub populateCategories()
        ' cmbFileType.Tag records which list is loaded, "All" or "Docs", so the list is rebuilt
        ' only when the file type moves to another list. A rebuild also puts the selection back to
        ' the first entry. A "Video" file type leaves the list as it is.
        If cmbFileType.Text = "All" AndAlso (cmbFileType.Tag <> "All" OrElse cmbFileType.Tag = "") Then

            cmbCategory.Items.Clear()

            For loopInt As Integer = 0 To UBound(DocumentCategories)
                If DocumentCategories(loopInt) <> "QEP" Then cmbCategory.Items.Add(DocumentCategories(loopInt))
            Next

            ' Programmers get a blank separator entry and then the video categories from index 1
            ' onward, leaving out "QEP".
            If mDataSql.Programmer Then
                cmbCategory.Items.Add("")
                For programmerInt As Integer = 1 To UBound(videoCategories)
                    If videoCategories(programmerInt) <> "QEP" Then cmbCategory.Items.Add(videoCategories(programmerInt))
                Next
            End If

            cmbCategory.SelectedIndex = 0
            cmbFileType.Tag = "All"
        ElseIf cmbFileType.Text <> "Video" AndAlso cmbFileType.Tag <> "Docs" Then
            'change cmbcategory
            cmbCategory.Items.Clear()
            For loopInt As Integer = 0 To UBound(DocumentCategories)
                If DocumentCategories(loopInt) <> "QEP" Then cmbCategory.Items.Add(DocumentCategories(loopInt))
            Next
            cmbCategory.SelectedIndex = 0
            cmbFileType.Tag = "Docs"
        End If
        ' This runs on every call, but adds the entries only when the list does not already hold them.
        If mDataSql.Programmer AndAlso Not cmbCategory.Items.Contains("QEP") Then
            cmbCategory.Items.Add("")
            cmbCategory.Items.Add("QEP")
        End If
    End Sub

    Private Sub populateVideoCategories()
        cmbVideoCategories.Items.Clear()
        ' Unlike populateCategories, this starts at index 0. "QEP" is listed only for programmers.
        For item As Integer = 0 To videoCategories.Length - 1
            If videoCategories(item) <> "QEP" Then
                cmbVideoCategories.Items.Add(videoCategories(item))
            ElseIf mDataSql.Programmer Then
                cmbVideoCategories.Items.Add(videoCategories(item))
            End If
        Next
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Stopping and then starting the timer restarts its interval on each keystroke, so
        ' loadFiles runs once after typing pauses. The gray label marks a search that is still
        ' waiting to run.
        Timer1.Stop()
        Label2.ForeColor = Color.Gray
        Timer1.Start()

        ' A search text containing "||" puts the product and category filters back to their first
        ' entry and locks them until the text no longer holds "||".
        If txtSearch.Text.Contains("||") Then
            cmbProduct.SelectedIndex = 0
            cmbProduct.Enabled = False
            cmbCategory.SelectedIndex = 0
            cmbCategory.Enabled = False
        Else


            cmbProduct.Enabled = True
            cmbCategory.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Label2.ForeColor = Color.Black

        loadFiles()
    End Sub

    Private Sub resetSearch()
        ' Clearing the text raises txtSearch_TextChanged if the text was not already empty, so a
        ' delayed second loadFiles may follow the direct call below.
        txtSearch.Text = ""

        cmbFileType.SelectedIndex = 0
        cmbCategory.SelectedIndex = 0
        cmbProduct.SelectedIndex = 0

        loadFiles()

        txtDescDisplay.Text = ""
        txtDescDisplay.Visible = False
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnResetSearch_Click(sender As Object, e As EventArgs) Handles btnResetSearch.Click

        ' Unlike resetSearch, this does not call loadFiles directly. Clearing a non-empty search
        ' box still starts the typing timer, which reloads the list when it ticks.
        txtSearch.Text = ""
        cmbCategory.SelectedIndex = 0
        cmbFileType.SelectedIndex = 0
        cmbProduct.SelectedIndex = 0
        txtDescDisplay.Text = ""
        txtDescDisplay.Visible = False
        If tabControl.SelectedIndex = 0 Then Size = startSize
    End Sub


    Private Function validateForm() As Boolean
        If txtTitle.Text = "" Then
            MsgBox("Title cannot be empty")
            Return False
        ElseIf txtName.Text <> "" And Not txtName.Text.Contains(".") Then
            MsgBox("File type required")
            Return False
        ElseIf txtDesc.Text = "" Then
            MsgBox("description cannot be empty")
            Return False
        ElseIf lblKeywords.Text = "" Then
            MsgBox("Keywords are required")
            Return False
        ElseIf ckInfo.Checked = False And txtName.Text = "" Then
            MsgBox("File Name required unless this is an information only item")
            Return False
        Else
            'check all files for a matching title

            If btnSave.Tag = "" Or btnSave.Tag = Nothing Then
                Dim allFiles As String(,) = dbAllHelpDocs()
                For loopInt As Integer = 0 To UBound(allFiles)
                    If txtName.Text = allFiles(loopInt, 2) And allFiles(loopInt, 1) <> "Information" Then
                        MsgBox("File already added!")
                        Return False
                    End If
                Next
            End If
            Return True
        End If
    End Function

    Private Sub CheckProducts(ByVal file() As String)
        'take a string with ckBoxes formatted with commas to seperate them and check the boxes

        Dim checkboxes() As String = Split(file(5), ",")
        'this is going to grab each checked checkbox from the string
        For loopInt As Integer = 0 To UBound(checkboxes)
            If checkboxes(loopInt).Trim = ckAtlHybrid.Text Then
                checkAndSetTag(ckAtlHybrid)
            ElseIf checkboxes(loopInt).Trim = ckGulf.Text Then
                checkAndSetTag(ckGulf)
            ElseIf checkboxes(loopInt).Trim = ckEuroGlide.Text Then
                checkAndSetTag(ckEuroGlide)
            ElseIf checkboxes(loopInt).Trim = ckEuroBypass.Text Then
                checkAndSetTag(ckEuroBypass)
            ElseIf checkboxes(loopInt).Trim = ckDirect.Text Then
                checkAndSetTag(ckDirect)
            ElseIf checkboxes(loopInt).Trim = ckNiagara.Text Then
                checkAndSetTag(ckNiagara)
            ElseIf checkboxes(loopInt).Trim = ckCar.Text Then
                checkAndSetTag(ckCar)
            ElseIf checkboxes(loopInt).Trim = ckCarHybrid.Text Then
                checkAndSetTag(ckCarHybrid)
            End If
        Next
    End Sub
    Private Sub setCategory(ByVal file() As String)
        'take a string, find the matching category, an set the combobox to that index
        Dim text As String = file(6)
        ' Setting Text to a matching item selects it, and the Tag keeps the resulting index so
        ' txtReset_Click can restore it later.
        For loopInt As Integer = 0 To cmbSetCategory.Items.Count - 1
            If cmbSetCategory.Items.Item(loopInt) = text Then
                cmbSetCategory.Text = text

                cmbSetCategory.Tag = cmbSetCategory.SelectedIndex
            End If
        Next
    End Sub


    Private Sub populateVideoInfo(ByVal file() As String)
        ' file(5) = 1,1|2,2|3
        ' file(6) = CU
        Dim info() As String = Split(file(5), ",") ' 1,2 is set as CU and is number 2
        'info(0) = 1 ' info(1) = 2
        cmbSetCategory.SelectedIndex = info(0) - 1
        cmbSetCategory.Tag = cmbSetCategory.SelectedIndex

        If info.Length > 1 AndAlso info(1) IsNot Nothing Then
            numWatchOrder.Value = info(1)

            numWatchOrder.Tag = numWatchOrder.Value
        ElseIf cmbSetCategory.Text <> "" Then
            numWatchOrder.Value = determineWatchOrder(cmbSetCategory.Text)
            numWatchOrder.Tag = numWatchOrder.Value
        End If


    End Sub

    ''' <summary>
    ''' The "True" Tag is the value txtReset_Click later turns back into Checked.
    ''' </summary>
    Private Sub checkAndSetTag(ByRef control As CheckBox)
        control.Checked = True
        control.Tag = "True"
    End Sub

    Private Sub LV1_click(sender As Object, e As EventArgs) Handles LV1.Click, LV1.ItemSelectionChanged
        If LV1.SelectedItems.Count > 0 Then
            ' The first column of the list shows the item title, and that text is the key used to
            ' fetch the full record. Index 4 of the record is the description.
            Dim file() As String = dbgetHelpFile(LV1.SelectedItems(0).SubItems(0).Text)
            txtDescDisplay.Text = file(4)

            txtDescDisplay.Visible = True
            Size = InfoSize
            ' On a tab other than the first, the window keeps the larger maintenance size rather
            ' than the info size.
            If tabControl.SelectedIndex > 0 Then Size = maintSize
        End If
    End Sub

    Private Sub LV1_doubleClick(sender As Object, e As EventArgs) Handles btnOpenFile.Click, LV1.DoubleClick
        If LV1.SelectedItems.Count > 0 Then
            Dim file() As String
            ' Information items have no file to open, so a double-click on one does nothing.
            If LV1.SelectedItems(0).SubItems(1).Text <> "Information" AndAlso LV1.SelectedItems(0).SubItems(1).Text <> "Video" Then
                file = dbgetHelpFile(LV1.SelectedItems(0).SubItems(0).Text)
                ViewItem(file)
            ElseIf LV1.SelectedItems(0).SubItems(1).Text = "Video" Then 'this is a video item, we need to change the helpsearch video categories item
                tabControl.SelectedIndex = 1
                file = dbgetHelpFile(LV1.SelectedItems(0).SubItems(0).Text)
                Dim Description As String
                ' LV2 rows read "category | title". If the title already contains the category, it
                ' is taken out first; for example, category "CU" with title "CU Setup" gives "CU |
                ' Setup". If no LV2 row matches, nothing is opened.
                If file(3).Contains(file(6)) Then
                    Description = String.Format("{0} | {1}", file(6), file(3).Replace(file(6), "").Trim)
                Else
                    Description = String.Format("{0} | {1}", file(6), file(3))
                End If

                For item As Integer = 0 To LV2.Items.Count - 1
                    If Description = LV2.Items(item).Text Then
                        LV2.SelectedIndices.Clear()
                        LV2.Items(item).Selected = True
                        LV2_DoubleClick(sender, e)
                        Exit For
                    End If
                Next

            End If
            'get file path from sql
            'open file in default program
        End If
    End Sub

    Public Sub ViewItem(ByVal file() As String)
        ' Builds url + type + "/" + name; for example, type "Manuals" and name "a.pdf" give url &
        ' "Manuals/a.pdf".
        Dim filePath As String = String.Format("{0}{1}/{2}", url, file(1), file(2))
        openLink(filePath)
        loadFiles()
    End Sub

    Private Sub loadFiles()
        ' frmLoaded keeps this from running before the form has finished loading.
        If frmLoaded = False Then Exit Sub

        'check for parameters
        If helpSearchParams <> "" Then
            ' helpSearchParams holds one or two dot-separated pairs, "P" for product or "C" for
            ' category. For example, "P.A.C.B" sets product A and category B. It is cleared
            ' afterwards, so it applies to one load only.
            Dim parms() As String = Split(helpSearchParams, ".")
            If parms(0) = "P" Then cmbProduct.Text = parms(1)
            If parms(0) = "C" Then cmbCategory.Text = parms(1)
            If parms.Length >= 3 Then
                If parms(2) = "P" Then cmbProduct.Text = parms(3)
                If parms(2) = "C" Then cmbCategory.Text = parms(3)
            End If
            helpSearchParams = ""
        End If

        ' With every filter at "All" and no search text, the full document list is loaded without
        ' a search.
        If txtSearch.Text = "" And cmbFileType.Text = "All" And cmbCategory.Text = "All" And cmbProduct.Text = "All" Then
            If cmbProduct.Enabled = False Then cmbProduct.Enabled = True

            files = dbAllHelpDocs()
        Else
            ' Category index 4 turns off the product filter. It is turned back on only when the
            ' file type is "All" and the category index is no greater than the number of document
            ' categories.
            If cmbCategory.SelectedIndex = 4 And cmbProduct.Enabled Then
                cmbProduct.SelectedIndex = 0
                cmbProduct.Enabled = False
            ElseIf cmbCategory.SelectedIndex <> 4 And cmbProduct.Enabled = False Then
                If cmbFileType.Text <> "Video" Then
                    If cmbFileType.Text = "All" And cmbCategory.SelectedIndex <= DocumentCategories.Length Then
                        cmbProduct.Enabled = True
                    End If
                End If
            End If

            Dim textProduct As String = cmbProduct.Text

            Try
                files = dbHelpSearch(txtSearch.Text, cmbFileType.Text, cmbCategory.Text, textProduct)
            Catch ex As Exception
                MsgBox("Search failed: " & ex.Message)
                LoadList.Clear()
                fillListView(LoadList)
                Exit Sub
            End Try
        End If

        ' UBound gives the last row of the two-dimensional result; column 3 becomes the item text
        ' and column 1 its second column.
        Dim fileCount As Integer = UBound(files)
        Dim iList As New List(Of ListViewItem)
        For loopInt As Integer = 0 To fileCount
            Dim file As New ListViewItem(files(loopInt, 3))
            With file
                .ToolTipText = files(loopInt, 4)
                .SubItems.Add(files(loopInt, 1))
            End With

            ' Non-programmers never see Video rows, rows in the "QEP" category, or rows whose
            ' title starts with "QEP -".
            If mDataSql.Programmer = False Then
                If file.SubItems(1).Text = "Video" Then
                    Continue For
                ElseIf files(loopInt, 6) = "QEP" OrElse _Left(files(loopInt, 3), 5) = "QEP -" Then
                    Continue For
                End If
            End If
            ' Together, these two checks add each visible row once: rows without the "[HIDDEN] "
            ' marker always, rows with it only for programmers.
            If Not file.Text.Contains("[HIDDEN] ") Then
                iList.Add(file)
            End If

            If mDataSql.Programmer And file.Text.Contains("[HIDDEN] ") Then
                iList.Add(file)
            End If
        Next

        ' On the first tab, the window grows to InfoSize only while a description is shown.
        If txtDescDisplay.Text = "" And tabControl.SelectedIndex = 0 Then
            Size = startSize
        ElseIf tabControl.SelectedIndex = 0 Then
            Size = InfoSize
            txtDescDisplay.Visible = True
        End If

        LoadList.Clear()
        LoadList.AddRange(iList)
        fillListView(LoadList)

    End Sub

    ''' <summary>
    ''' Shows the list in LV1 with its shaded rows.
    ''' </summary>
    Private Sub fillListView(list As List(Of ListViewItem))
        ' loadFiles passes LoadList itself, so this assignment keeps the same list there.
        LoadList = list
        colorEveryOther()
    End Sub
    Private Sub colorEveryOther()
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)

        For loopInt As Integer = 0 To LV1.Items.Count - 1

            ' Shades rows 0, 3, 6 and so on, and sets every other row back to white.
            If loopInt Mod 3 = 0 Then
                'color item
                For subLoop As Integer = 0 To LV1.Items(loopInt).SubItems.Count - 1
                    LV1.Items.Item(loopInt).SubItems.Item(subLoop).BackColor = Color.LightSkyBlue
                Next
            Else
                For subLoop As Integer = 0 To LV1.Items(loopInt).SubItems.Count - 1
                    LV1.Items.Item(loopInt).SubItems.Item(subLoop).BackColor = Color.White
                Next
            End If
            ' Without this, the list would draw the item's own style and ignore the colors set on
            ' each subitem.
            LV1.Items(loopInt).UseItemStyleForSubItems = False
        Next
    End Sub

    Private Sub enableControls(ByVal OKtoMaintain As Boolean)
        txtTitle.Enabled = OKtoMaintain
        txtName.Enabled = OKtoMaintain
        txtDesc.Enabled = OKtoMaintain
        txtKeywords.Enabled = OKtoMaintain

        ckVideo.Enabled = OKtoMaintain
        ckInfo.Enabled = OKtoMaintain
        ckHidden.Enabled = OKtoMaintain
        cmbSetCategory.Enabled = OKtoMaintain
        numWatchOrder.Enabled = OKtoMaintain

        ckAtl.Enabled = OKtoMaintain
        ckPacific.Enabled = OKtoMaintain
        ckAtlHybrid.Enabled = OKtoMaintain
        ckGulf.Enabled = OKtoMaintain
        ckEuroGlide.Enabled = OKtoMaintain
        ckEuroBypass.Enabled = OKtoMaintain
        ckDirect.Enabled = OKtoMaintain
        ckNiagara.Enabled = OKtoMaintain
        ckCar.Enabled = OKtoMaintain
        ckCarHybrid.Enabled = OKtoMaintain

        btnReset.Enabled = OKtoMaintain
        btnCancel.Enabled = OKtoMaintain
        btnSave.Enabled = OKtoMaintain
    End Sub

    Private Sub btnFile_click(sender As Object, e As EventArgs) Handles btnFile.Click
        Dim filePath As String = ""

        ' The dialog's result is ignored; FileName stays empty on cancel, which the check below
        ' relies on.
        Dim ofd As New OpenFileDialog
        ofd.Title = "Select File"
        ofd.ShowDialog()
        filePath = ofd.FileName

        If filePath <> "" Then
            Dim fileName() As String = filePath.Split("\")

            txtName.Text = fileName(UBound(fileName))
            ' If the chosen file sits in a folder named "Video", the video box is ticked, which
            ' also switches the category list.
            If fileName(UBound(fileName) - 1) = "Video" Then
                ckVideo.Checked = True
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Size = maintSize
        enableControls(True)
        pnlHelpSearchMaint.Visible = True
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If tabControl.SelectedIndex = 0 Then Size = startSize
        ' Emptying the saved Tags means the reset call below blanks the form instead of restoring
        ' an item. A Tag of -1 clears the category selection.
        txtName.Tag = ""
        txtTitle.Tag = ""
        txtDesc.Tag = ""
        txtKeywords.Tag = ""
        cmbSetCategory.Tag = -1
        numWatchOrder.Tag = Nothing
        ckAtl.Tag = "False"
        ckPacific.Tag = "False"
        ckAtlHybrid.Tag = "False"
        ckGulf.Tag = "False"
        ckEuroGlide.Tag = "False"
        ckEuroBypass.Tag = "False"
        ckDirect.Tag = "False"
        ckNiagara.Tag = "False"
        ckCar.Tag = "False"
        ckCarHybrid.Tag = "False"

        ckVideo.Tag = ""
        ckInfo.Tag = ""
        ckHidden.Tag = ""

        txtDescDisplay.Text = ""
        txtDescDisplay.Visible = False

        txtReset_Click(sender, e)
        enableControls(False)
        pnlHelpSearchMaint.Visible = False
    End Sub

    Private Sub txtReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Each control goes back to the value kept in its Tag. Checkbox Tags hold "True" or
        ' "False", which convert to Boolean.
        txtTitle.Text = txtTitle.Tag
        txtName.Text = txtName.Tag
        txtDesc.Text = txtDesc.Tag
        txtKeywords.Text = txtKeywords.Tag

        cmbSetCategory.SelectedIndex = CInt(cmbSetCategory.Tag)

        ckAtl.Checked = ckAtl.Tag
        ckPacific.Checked = ckPacific.Tag
        ckAtlHybrid.Checked = ckAtlHybrid.Tag
        ckGulf.Checked = ckGulf.Tag
        ckEuroGlide.Checked = ckEuroGlide.Tag
        ckEuroBypass.Checked = ckEuroBypass.Tag
        ckDirect.Checked = ckDirect.Tag
        ckNiagara.Checked = ckNiagara.Tag
        ckCar.Checked = ckCar.Tag
        ckCarHybrid.Checked = ckCarHybrid.Tag

        btnSave.Tag = ""
        ' Ticking ckVideo raises fileTypeChecked, which clears and refills the category list and
        ' resets its selection. That is why the category index is applied again after it.
        If ckVideo.Tag = "True" Then
            ckVideo.Checked = CBool(ckVideo.Tag)
            numWatchOrder.Value = numWatchOrder.Tag
            cmbSetCategory.SelectedIndex = CInt(cmbSetCategory.Tag)
        ElseIf ckInfo.Tag = "True" Then
            ckInfo.Checked = ckInfo.Tag
        Else
            ckVideo.Checked = False
            ckInfo.Checked = False

        End If
        ' Hidden status comes from the "[HIDDEN] " marker in the title, and not from a saved Tag.
        If txtTitle.Text.Contains("[HIDDEN] ") Then
            ckHidden.Checked = True
            ckHidden.Tag = "True"
        Else
            ckHidden.Checked = False
            ckHidden.Tag = "False"
        End If
    End Sub

    ''' <summary>
    ''' Determines filetype and whether information only is checked.
    ''' </summary>
    Private Sub fileTypeChecked(sender As Object, e As EventArgs) Handles ckInfo.CheckedChanged, ckVideo.CheckedChanged
        ' Video and Information rule each other out. Unticking the other box raises this handler
        ' again, and that inner call sets up the document categories. The outer call finishes
        ' afterwards, so its own category setup is what remains.
        If ckInfo.Checked And (sender.text = "Video" And sender.checked = True) Then
            ckInfo.Checked = False
        ElseIf ckVideo.Checked And (sender.text = "Information" And sender.checked = True) Then
            ckVideo.Checked = False
        End If

        ' Information-only items have no file, so the file name and the browse button are locked.
        If sender.text = "Information" And sender.checked Then
            txtName.Enabled = False
            btnFile.Enabled = False
        Else
            txtName.Enabled = True
            btnFile.Enabled = True
        End If

        'categories
        If sender.text = "Video" And sender.checked = True Then
            cmbSetCategory.SelectedIndex = -1
            Label6.Visible = True
            numWatchOrder.Visible = True
            pnlProduct.Visible = False

            numWatchOrder.Enabled = True
            numWatchOrder.Value = 0
            cmbSetCategory.Items.Clear()
            ' Non-programmers get an empty category list for videos. The list starts at index 1,
            ' as the document list does below.
            If mDataSql.Programmer Then
                For loopInt As Integer = 1 To UBound(videoCategories)
                    cmbSetCategory.Items.Add(videoCategories(loopInt))
                Next
            End If
        Else
            cmbSetCategory.SelectedIndex = -1
            Label6.Visible = False
            numWatchOrder.Visible = False
            pnlProduct.Visible = True

            numWatchOrder.Enabled = False
            numWatchOrder.Value = 0
            cmbSetCategory.Items.Clear()
            For loopInt As Integer = 1 To UBound(DocumentCategories)
                cmbSetCategory.Items.Add(DocumentCategories(loopInt))
            Next
        End If

    End Sub
End Class
