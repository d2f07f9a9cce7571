' Keeps the help-entry editor and the video browser of this form in step with the user's clicks.
' Product checkboxes add or remove their caption, plus linked extra keywords, in the
' comma-separated keywords box, and the Hidden box adds or removes a title marker. Choosing a
' video category builds a numbered category text and proposes the next watch order, and Save then
' updates or adds the entry and clears the control Tags that held the edit state. The video tab
' fills LV2 from dbVideos with blank separator rows between categories. Double-click, Next and
' Previous all play a row through VideoPlayer, using the URL and the VideoPlayer.Tag left by the
' last play.
Imports WMPLib
Imports System.IO.StreamWriter
Imports AxWMPLib

Partial Public Class frmHelpSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' keywordAlreadyEvaluated records whether the box's caption already exists as a trimmed
    ''' keyword item, so checking never adds a duplicate and unchecking only removes an item that is
    ''' present.
    ''' </summary>
    Private Sub productsChecked(sender As Object, e As EventArgs) Handles ckDirect.CheckedChanged, _
        ckHidden.CheckedChanged, ckNiagara.CheckedChanged, _
        ckCar.CheckedChanged, ckAtl.CheckedChanged, ckAtlHybrid.CheckedChanged, ckCarHybrid.CheckedChanged, _
         ckPacific.CheckedChanged, ckEuroBypass.CheckedChanged, ckEuroGlide.CheckedChanged, ckGulf.CheckedChanged

        Dim keywordsText As String = ""
        Dim currentKeywords() As String = {}
        Dim keywordAlreadyEvaluated As Boolean = False

        ' sender is typed Object, so Text and Checked are late-bound and read from whichever
        ' checkbox raised the event.
        If sender.text = "Hidden" Then
            'HANDLE HIDDEN
            If sender.checked = True And txtTitle.Text.Contains("[HIDDEN]") = False Then
                ' The marker is added only when absent, so "Setup" becomes "[HIDDEN] Setup" once,
                ' whatever the number of repeated checks.
                txtTitle.Text = String.Format("[HIDDEN] {0}", txtTitle.Text)
            ElseIf sender.checked = False And txtTitle.Text.Contains("[HIDDEN]") Then
                ' The trailing space is removed with the marker, undoing exactly the format added
                ' above.
                txtTitle.Text = txtTitle.Text.Replace("[HIDDEN] ", "")
            End If

        Else
            'HANDLE PRODUCTS
            If txtKeywords.Text.Contains(",") Then
                ' Split leaves the leading spaces, e.g. "Pacific, Gulf" gives {"Pacific", "
                ' Gulf"}, hence the Trim in the loop below.
                currentKeywords = txtKeywords.Text.Split(",")
            ElseIf txtKeywords.Text <> "" Then
                'ONE ITEM
                If sender.text = txtKeywords.Text.Trim Then keywordAlreadyEvaluated = True
            Else
                ' With an empty array UBound is -1 and the loop below does not run; a single
                ' keyword without commas is matched by the one-item test above instead.
                currentKeywords = {}
            End If

            For x = 0 To UBound(currentKeywords)
                If sender.text = currentKeywords(x).Trim Then keywordAlreadyEvaluated = True
            Next x

            ' Fills keywordsText with the fragment to insert or delete, such as "Gulf, " or ",
            ' Gulf".
            determineKeywordsText(keywordsText, currentKeywords, sender)

            If sender.Enabled = True Then
                If sender.Checked = True And keywordAlreadyEvaluated = False Then
                    ' Prepends the fragment: with keywords "Gulf" and "Pacific" checked, the
                    ' fragment is "Pacific, " and the text becomes "Pacific, Gulf".
                    txtKeywords.Text = String.Format("{0}{1}", keywordsText, txtKeywords.Text)
                    AddadditionalKeywords(sender.text)
                ElseIf sender.Checked = False And keywordAlreadyEvaluated = True Then
                    ' The linked extras go first, then the fragment is recomputed against the
                    ' shortened text so the final Replace still matches.
                    removeAdditionalKeywords(sender.text)
                    'and remove from array
                    determineKeywordsText(keywordsText, currentKeywords, sender)
                    ' With "Pacific, Gulf" and Gulf unchecked, Gulf is the last item, the fragment
                    ' is ", Gulf" and "Pacific" remains.
                    txtKeywords.Text = txtKeywords.Text.Replace(String.Format("{0}", keywordsText), "")
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Keeps categoryText as a comma list of checked captions: a caption is appended only when
    ''' absent, and on uncheck it is cut out and the commas are tidied.
    ''' </summary>
    Private Sub determinecategoryText(sender As Object, e As EventArgs)
        If sender.checked = True And categoryText.Contains(sender.text) = False Then

            If categoryText.Trim = "" Then
                categoryText = sender.text
            Else
                ' Appends after a comma, so "A" plus B gives "A, B".
                categoryText = String.Format("{0}, {1}", categoryText, sender.text)
            End If

        ElseIf sender.checked = False And categoryText.Contains(sender.text) Then
            ' Removing "A" from "A, B" leaves ", B", which handlecommas turns into "B".
            categoryText = categoryText.Replace(sender.text, "")
            If categoryText.Contains(",") Then categoryText = handlecommas(categoryText)

        End If

    End Sub
    ''' <summary>
    ''' Cleans up what a Replace leaves behind in a comma list, with no other change to the items.
    ''' </summary>
    Private Function handlecommas(text As String) As String
        If text.Contains(",  ") Then text = text.Replace(",  ", "")
        ' Removing B from "A, B, C" leaves "A, , C", which becomes "A, C".
        If text.Contains(", ,") Then text = text.Replace(", ,", ",")
        text = text.Trim
        ' A comma left at the start by removing the first item is dropped with its space.
        If _Left(text, 1) = "," Then text = text.Substring(1).Trim
        ' Removing the last item of "A, B" leaves "A, ", which is trimmed to "A," and then to "A".
        If _Right(text, 1) = "," Then text = text.Substring(0, text.Length - 1).Trim

        Return text

    End Function
    ''' <summary>
    ''' Acts only for video entries. The combo's Tag holds the category index loaded for an edit and
    ''' numWatchOrder.Tag its saved order, so going back to that category restores the old order
    ''' instead of computing a new one.
    ''' </summary>
    Private Sub VideoCategory(sender As Object, e As EventArgs) Handles cmbSetCategory.SelectedIndexChanged
        If ckVideo.Checked = False Then Exit Sub
        If cmbSetCategory.SelectedIndex >= 0 Then
            categoryText = cmbSetCategory.Text
        Else
            categoryText = ""
        End If

        If cmbSetCategory.Tag IsNot Nothing Then
            If cmbSetCategory.SelectedIndex = cmbSetCategory.Tag Then
                numWatchOrder.Value = numWatchOrder.Tag
            Else
                numWatchOrder.Value = determineWatchOrder(cmbSetCategory.Text)
            End If
        Else
            numWatchOrder.Value = determineWatchOrder(cmbSetCategory.Text)
        End If

        ' Finds the selected item, then prefixes categoryText with a number that depends on the
        ' item's position.
        For x = 0 To cmbSetCategory.Items.Count - 1
            If cmbSetCategory.Items.Item(x) = sender.text Then

                ' The first three items get index plus one, so index 0 gives "1 - Name". Other
                ' items get index plus two, so index 3 gives "5 - Name", and "QEP" gets 4.
                If cmbSetCategory.SelectedIndex < 3 Then
                    categoryText = String.Format("{0} - {1}", cmbSetCategory.SelectedIndex + 1, categoryText)

                ElseIf cmbSetCategory.Text <> "QEP" Then
                    categoryText = String.Format("{0} - {1}", cmbSetCategory.SelectedIndex + 2, categoryText)

                Else
                    categoryText = String.Format("4 - {0}", categoryText)

                End If
                Exit For
            End If

        Next

    End Sub
    ''' <summary>
    ''' Returns one more than the largest numeric value in column 0 of the category's videos, or 1
    ''' when there is none, e.g. orders 1, 2 and 5 give 6.
    ''' </summary>
    Private Function determineWatchOrder(category As String) As Integer
        Dim currentVideos(,) As String = dbVideoKeywords(category)
        Dim currentKeywords() As String = {}
        Dim watchedArray As New List(Of Integer)
        Dim tempWatchOrder As Single = 1

        ' UBound on the two-dimensional array gives the last row index; non-numeric cells are
        ' skipped and the rest are converted to Integer when added.
        For x = 0 To UBound(currentVideos)
            If IsNumeric(currentVideos(x, 0)) Then
                watchedArray.Add(currentVideos(x, 0))
            End If
        Next

        If watchedArray.Count > 0 Then
            tempWatchOrder = watchedArray.ToArray.Max + 1
        End If

        Return tempWatchOrder

    End Function
    ''' <summary>
    ''' For a video with a category chosen, a change of watch order overwrites the whole keywords
    ''' box with the number.
    ''' </summary>
    Private Sub numWatchOrder_ValueChanged(sender As Object, e As EventArgs) Handles numWatchOrder.ValueChanged
        Dim keywordsText As String = ""
        Dim currentKeywords() As String = {}

        If cmbSetCategory.SelectedIndex = -1 Then Exit Sub

        keywordsText = txtKeywords.Text

        If sender.enabled Then
            txtKeywords.Text = numWatchOrder.Value
        End If

    End Sub
    ''' <summary>
    ''' Through its ByRef parameters, returns the split keywords and the fragment for sender's
    ''' caption. An item before a comma yields "X, " and the last item yields ", X", so Replace
    ''' removes the item with its separator.
    ''' </summary>
    Private Sub determineKeywordsText(ByRef keywordsText As String, ByRef currentKeywords() As String, sender As Object)

        If txtKeywords.Text.Contains(",") Then
            currentKeywords = txtKeywords.Text.Split(",")
        Else
            currentKeywords = {}
        End If

        'foreach item in keywords that is not the last item
        For x = 0 To UBound(currentKeywords)
            If currentKeywords(x).Trim = sender.text Then
                If x <> UBound(currentKeywords) Then
                    keywordsText = String.Format("{0}, ", sender.text)
                Else
                    keywordsText = String.Format(", {0}", sender.text)
                End If
                Exit For
            End If
        Next

        ' When there is no comma or the caption is not found, an empty box or a box holding only
        ' the caption yields the bare caption, and any other text yields "X, " for prepending.
        If currentKeywords.Length = 0 Or keywordsText = "" Then
            If txtKeywords.Text = "" Or txtKeywords.Text = sender.text Then
                keywordsText = String.Format("{0}", sender.text)
            Else
                keywordsText = String.Format("{0}, ", sender.Text)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Prepends "bypass, " and "slider, " for the products tied to them when not already there; an
    ''' empty box is left alone. With "Gulf" the result is "bypass, slider, Gulf".
    ''' </summary>
    Private Sub AddadditionalKeywords(ByVal addedKeywords As String)
        Dim currentKeywords As String = txtKeywords.Text
        Dim currentKeywordsArray() As String = currentKeywords.Split(",")
        Dim keywordsText As String = ""

        If currentKeywords <> "" Then
            If (addedKeywords = "Gulf" Or addedKeywords = "Euro Bypass") And txtKeywords.Text.Contains("bypass, ") = False Then
                keywordsText = "bypass, "
            End If
            If (addedKeywords = "Euro Glide" Or addedKeywords = "Gulf" Or addedKeywords = "Euro Bypass") And txtKeywords.Text.Contains("slider, ") = False Then
                keywordsText += "slider, "
            End If

            If keywordsText <> "" Then
                txtKeywords.Text = String.Format("{0}{1}", keywordsText, currentKeywords)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirrors AddadditionalKeywords; both extras are removed as one joined string, in the order
    ''' that method writes them.
    ''' </summary>
    Private Sub removeAdditionalKeywords(ByVal removedKeyword As String)
        Dim currentKeywords As String

        If txtKeywords.Text <> "" Then
            currentKeywords = txtKeywords.Text
            Dim keywordsText As String = ""

            If (removedKeyword = "Gulf" Or removedKeyword = "Euro Bypass") And txtKeywords.Text.Contains("bypass, ") Then
                keywordsText = "bypass, "
            End If
            If (removedKeyword = "Euro Glide" Or removedKeyword = "Gulf" Or removedKeyword = "Euro Bypass") And txtKeywords.Text.Contains("slider, ") Then
                keywordsText += "slider, "
            End If

            If keywordsText <> "" Then
                txtKeywords.Text = txtKeywords.Text.Replace(keywordsText, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The video box takes priority over the information box in choosing helpType; Documents is
    ''' used when neither is checked.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim helpType As String = ""

        If ckVideo.Checked = True Then
            helpType = "Video"
        ElseIf ckInfo.Checked Then
            helpType = "Information"
        Else
            helpType = "Documents"
        End If
        If validateForm() Then

            ' A non-empty btnSave.Tag marks an edit of an existing entry, which is updated by that
            ' value; otherwise a new entry is added with categoryText.
            If btnSave.Tag <> "" And btnSave.Tag IsNot Nothing Then
                dbUpdateHelp(btnSave.Tag, helpType, txtName.Text, txtTitle.Text, txtDesc.Text, txtKeywords.Text, cmbSetCategory.Text)
                btnSave.Tag = ""
                txtName.Tag = ""
                txtTitle.Tag = ""
                txtDesc.Tag = ""
                txtKeywords.Tag = ""
                cmbSetCategory.Tag = Nothing
                numWatchOrder.Tag = Nothing
                ' The product checkbox Tags are reset to the text "False", while the other Tags
                ' are emptied or set to Nothing.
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
                txtReset_Click(sender, e)
            Else
                dbAddHelp(helpType, txtName.Text, txtTitle.Text, txtDesc.Text, txtKeywords.Text, categoryText)
                txtReset_Click(sender, e)
            End If

            ' Only the first tab shrinks the form back; the panel is hidden and the search and
            ' file list are rebuilt to show the saved entry.
            If tabControl.SelectedIndex = 0 Then
                Me.Size = startSize
            End If
            pnlHelpSearchMaint.Visible = False
            resetSearch()
            loadFiles()
        End If

    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to its current value raises no change event, so the list is loaded
    ''' explicitly after choosing the first category.
    ''' </summary>
    Private Sub tabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabControl.SelectedIndexChanged
        If tabControl.SelectedIndex > 0 Then
            Me.Size = maintSize

            populateVideoCategories()
            cmbVideoCategories.SelectedIndex = 0
            loadVideoList(cmbVideoCategories.Text)
        Else
            ' Leaving the video tab clears the list and the player, and logPercentage records
            ' progress for the video just shown.
            btnResetSearch_Click(sender, e)
            Me.Size = startSize

            LV2.Items.Clear()
            btnVideoReset_Click(sender, e)

            lblVideoTitle.Tag = lblVideoTitle.Text
            logPercentage()

        End If

    End Sub
    Public Sub loadVideoList(category As String)
        LV2.Items.Clear()
        Dim videoName As String = ""
        Dim videoCategory As String = ""
        Dim videoTitle As String = ""
        Dim lastVideoCategory As String = ""

        videos = dbVideos(category)
        ' videos has five columns, and Length counts every cell, so the row count is Length / 5;
        ' for example, 12 rows give Length 60 and 60 / 5 = 12. Column 0 is the title, 1 the
        ' file name added to videoUrl, 2 the description, 3 the sequence and 4 the text holding
        ' the category.
        For x As Integer = 0 To ((videos.Length / 5) - 1)

            ' The category is the text after the first hyphen of column 4, so "2 - Setup" gives
            ' "Setup", the format built by VideoCategory.
            Dim tempDescription() As String = videos(x, 4).Split("-")
            videoCategory = tempDescription(1).Trim

            ' A single-category view shows plain titles. In the "All" view each row reads
            ' "Category | title", with the category text taken out of the title.
            If cmbVideoCategories.Text <> "All" AndAlso videoCategory = cmbVideoCategories.Text Then
                videoName = videos(x, 0)
                category = videoCategory

            ElseIf x = 0 OrElse videoCategory = lastVideoCategory Then
                'sorts already
                videoName = String.Format("{0} | {1}", videoCategory, Replace(videos(x, 0), videoCategory, "").Trim)
                videoTitle = videos(x, 0)

            Else
                ' When the category changes from the previous row, a blank separator row is added
                ' unless the last row is already blank.
                If LV2.Items(LV2.Items.Count - 1).Text <> "" Then LV2.Items.Add(New ListViewItem())
                videoName = String.Format("{0} | {1}", videoCategory, Replace(videos(x, 0), videoCategory, "").Trim)
                videoTitle = videos(x, 0)

            End If

            Dim li As New ListViewItem(videoName)

            With li
                .BackColor = Color.White
                .Tag = videos(x, 2)
                .SubItems.Add(videos(x, 3)) 'Add sequence
                .SubItems.Add(videos(x, 1)) 'Add file name


                ' Subitem 3 keeps the full title that the "All" view reads back on double-click.
                If videoTitle IsNot Nothing Then .SubItems.Add(videoTitle) 'Add title

            End With

            ' Non-programmers do not get rows whose titles start with the hidden marker or with
            ' "QEP".
            If Programmer() = False Then
                Select Case True
                    Case _Left(videos(x, 0), 9) = "[HIDDEN] "
                        Continue For

                    Case _Left(videos(x, 0), 3) = "QEP"
                        Continue For

                End Select
            End If

            ' Videos not yet watched in their category are shown in yellow.
            If _
                watched(videoCategory.Trim, videos(x, 0)) = False Then li.BackColor = Color.Yellow


            LV2.Items.Add(li)

            If cmbVideoCategories.Text = "All" Then lastVideoCategory = videoCategory.Trim

        Next
        ' The count covers every row returned, including rows not shown to non-programmers.
        lblVideoCount.Text = String.Format("{0} Videos", (videos.Length / 5))

    End Sub
    ''' <summary>
    ''' Pauses and logs the current video before switching; blank separator rows do nothing.
    ''' </summary>
    Private Sub LV2_DoubleClick(sender As Object, e As EventArgs) Handles LV2.DoubleClick
        VideoPlayer.Ctlcontrols.pause()
        logPercentage()

        If LV2.SelectedItems.Count > 0 Then
            If LV2.SelectedItems(0).Text = "" Then
                Exit Sub
            End If
            If cmbVideoCategories.Text = "All" Then
                Dim categoryArray() As String = LV2.SelectedItems(0).Text.Split("|")

                lblVideoTitle.Text = LV2.SelectedItems(0).SubItems(3).Text
                ' The total is the highest watch order in the category, since determineWatchOrder
                ' returns it plus one; orders up to 7 give "Setup: 3 of 7".
                lblCategoryAndSeq.Text = String.Format("{0}: {1} of {2}", categoryArray(0).Trim, LV2.SelectedItems(0).SubItems(1).Text, determineWatchOrder(categoryArray(0).Trim) - 1)
                lblCategoryAndSeq.Tag = categoryArray(0).Trim

                If LV2.SelectedItems(0).SubItems(3).Text <> "" Then
                    lblVideoTitle.Tag = LV2.SelectedItems(0).SubItems(3).Text
                End If

            Else
                lblVideoTitle.Text = LV2.SelectedItems(0).Text
                ' In a single-category view the total is the number of rows returned for that
                ' category.
                lblCategoryAndSeq.Text = String.Format("{0}: {1} of {2}", cmbVideoCategories.Text, LV2.SelectedItems(0).SubItems(1).Text, videos.Length / 5)
                lblCategoryAndSeq.Tag = cmbVideoCategories.Text
                If LV2.SelectedItems(0).Text <> "" Then
                    lblVideoTitle.Tag = LV2.SelectedItems(0).Text
                End If
            End If
            lblVideoTitle.Visible = True
            lblCategoryAndSeq.Visible = True
            btnNextVideo.Visible = True
            btnPreviousVideo.Visible = True

            ' The file name in subitem 2 is appended to videoUrl, and VideoPlayer.Tag stores the
            ' category index for navButtons.
            VideoPlayer.URL = String.Format("{0}{1}", videoUrl, LV2.SelectedItems(0).SubItems(2).Text)
            VideoPlayer.Tag = cmbVideoCategories.SelectedIndex
            ' Titles over 30 characters use 10 point, 16 to 30 use 15 point, shorter ones 20
            ' point.
            If lblVideoTitle.Text.Length > 30 Then
                lblVideoTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, FontStyle.Bold)
            ElseIf lblVideoTitle.Text.Length > 15 Then
                lblVideoTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, FontStyle.Bold)
            Else
                lblVideoTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, FontStyle.Bold)
            End If

            Dim lblSize As Size = lblCategoryAndSeq.Size
            Dim loc As Size = lblCategoryAndSeq.Location
            ' Location is converted to a Size, so Width is the label's X; the button goes 44
            ' pixels to its left.
            btnPreviousVideo.Location = New Point(loc.Width - 44, btnPreviousVideo.Location.Y)

        End If

    End Sub
    Private Sub lblCategory_TextChanged(sender As Object, e As EventArgs) Handles lblCategoryAndSeq.TextChanged
        categoryandSeqSize = lblCategoryAndSeq.Size

    End Sub
    ''' <summary>
    ''' Moves the label left by its growth since the size stored in categoryandSeqSize, e.g. 120 to
    ''' 150 wide shifts it 30 pixels, so its right edge stays put.
    ''' </summary>
    Private Sub lblCategory_Resize(sender As Object, e As EventArgs) Handles lblCategoryAndSeq.Resize

        If lblCategoryAndSeq.Text <> "" AndAlso lblCategoryAndSeq.Text <> "Category # of #" Then
            Dim originalSize As New Size(categoryandSeqSize)
            Dim difference As Integer = lblCategoryAndSeq.Size.Width - originalSize.Width
            lblCategoryAndSeq.Location = New Point(lblCategoryAndSeq.Location.X - difference, lblCategoryAndSeq.Location.Y)
        End If

    End Sub
    Private Sub btnCloseVideo_Click(sender As Object, e As EventArgs) Handles btnCloseVideo.Click
        Me.Close()

    End Sub
    Private Sub cmbVideoCategories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVideoCategories.SelectedIndexChanged


        If cmbVideoCategories.Text <> "All" Then
            Call loadVideoList(cmbVideoCategories.Text)

        Else
            Call loadVideoList("All")
        End If

    End Sub
    ''' <summary>
    ''' A single click shows the description that loadVideoList stored in the row's Tag.
    ''' </summary>
    Private Sub LV2_Click(sender As Object, e As EventArgs) Handles LV2.Click
        If LV2.SelectedItems.Count > 0 Then
            txtVideoDesc.Text = LV2.SelectedItems(0).Tag
        End If

    End Sub
    ''' <summary>
    ''' Clearing the URL stops playback; the labels and the navigation buttons are hidden until the
    ''' next double-click.
    ''' </summary>
    Private Sub btnVideoReset_Click(sender As Object, e As EventArgs) Handles btnVideoReset.Click
        VideoPlayer.URL = ""
        cmbVideoCategories.SelectedIndex = 0
        lblVideoTitle.Visible = False
        lblCategoryAndSeq.Visible = False
        btnNextVideo.Visible = False
        btnPreviousVideo.Visible = False
        txtVideoDesc.Text = ""
        lblCategoryAndSeq.Text = ""

    End Sub
    ''' <summary>
    ''' Restores the category list the playing video came from, then finds its row by URL. If no row
    ''' matches, the search starts from row 0.
    ''' </summary>
    Private Sub navButtons(sender As Object, e As EventArgs) Handles btnNextVideo.Click, btnPreviousVideo.Click
        Dim i As Integer = 0
        Dim z As Integer = 0

        If cmbVideoCategories.SelectedIndex <> VideoPlayer.Tag Then
            cmbVideoCategories.SelectedIndex = VideoPlayer.Tag
        End If

        For x = 0 To LV2.Items.Count - 1

            If LV2.Items(x).Text <> "" Then
                If VideoPlayer.URL = String.Format("{0}{1}", videoUrl, LV2.Items(x).SubItems(2).Text) Then
                    i = x
                    Exit For
                Else
                    VideoPlayer.Tag = cmbVideoCategories.SelectedIndex
                End If
            End If

        Next
        ' A step skips at most one blank separator and stops at either end of the list.
        If sender.name = "btnNextVideo" Then
            'GO DOWN
            z = i + 1
            If z > LV2.Items.Count - 1 Then
                Exit Sub
            ElseIf LV2.Items(z).Text = "" Then
                z = z + 1
                If z > LV2.Items.Count - 1 Then
                    Exit Sub
                End If
            End If
        Else
            'GO UP
            z = i - 1
            If z < 0 Then
                Exit Sub
            ElseIf LV2.Items(z).Text = "" Then
                z = z - 1
                If z < 0 Then
                    Exit Sub
                End If
            End If

        End If
        LV2.SelectedIndices.Clear()
        LV2.Items(z).Selected = True
        ' Reuses the double-click handler so the labels, URL and log are set in the same way.
        LV2_DoubleClick(sender, e)

    End Sub
    ''' <summary>
    ''' Clearing the URL stops playback when the form closes.
    ''' </summary>
    Private Sub frmHelpSearch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VideoPlayer.URL = ""
    End Sub
    Private Sub btnExternal_Click(sender As Object, e As EventArgs) Handles btnExternal.Click
        openLink(VideoPlayer.URL)

        ' Only the category part before the colon goes into the logged text, followed by the
        ' title.
        Dim categoryAndSeq() As String = lblCategoryAndSeq.Text.Split(":")
        Dim videoInfo As String = String.Format("{0} | {1}", categoryAndSeq(0), lblVideoTitle.Text)

        logScan("600", "Help Video opened Externally", videoInfo)


    End Sub
    ''' <summary>
    ''' The external button shows only when the player reports an unknown URL type.
    ''' </summary>
    Private Sub VideoPlayer_OpenStateChange(sender As Object, e As _WMPOCXEvents_OpenStateChangeEvent) Handles VideoPlayer.OpenStateChange
        If VideoPlayer.openState = WMPOpenState.wmposOpeningUnknownURL Then
            btnExternal.Visible = True
        Else
            btnExternal.Visible = False
        End If

    End Sub

End Class
