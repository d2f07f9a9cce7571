Imports System.ComponentModel
Imports System.IO

Partial Public Class frmHelpSearch
    Inherits System.Windows.Forms.Form

#Region "Video Player"
    Private Sub VideoPlayer_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles VideoPlayer.PlayStateChange

        If VideoPlayer.playState = WMPLib.WMPPlayState.wmppsMediaEnded Then

            'update the combobox if needed so we can know what category we are auto playing.
            If cmbVideoCategories.SelectedIndex <> VideoPlayer.Tag Then cmbVideoCategories.SelectedIndex = VideoPlayer.Tag
            logPercentage() 'Log video % integrity 
            'grab the next Video index
            Dim NextVidIndex As String = determineNextVideo() 'get next index
            lblAutoPlayCategory.Visible = True
            lblCountdown.Visible = True
            btnContinue.Text = "Play next Video"
            ' Holds the index as text, or Nothing when the category is finished.
            If NextVidIndex IsNot Nothing Then
                ' setup the text for the next video
                Dim nextVideo As String = LV2.Items(CInt(NextVidIndex)).Text
                Dim Category As String
                Dim nextTitle As String
                If cmbVideoCategories.Text <> "All" Then
                    Category = cmbVideoCategories.Text
                    nextTitle = nextVideo
                Else
                    ' In the "All" view an item's text is "Category|Title".
                    Dim data() As String = nextVideo.Split("|") ' Determine video title
                    Category = data(0)
                    nextTitle = data(1)
                End If

                lblAutoPlayCategory.Text = $"Category : {Category}"
                lblNextVideo.Text = $"Next up: {nextTitle}"

                pnlAutoPlay.Visible = True
                Timer2.Enabled = True 'start timer for auto play
                Debug.WriteLine("autoplay setup success")
            Else ' end of the category
                lblAutoPlayCategory.Visible = False
                lblCountdown.Visible = False
                lblNextVideo.Text = $"End of the ""{cmbVideoCategories.Text}"" category"
                pnlAutoPlay.Visible = True
                btnContinue.Text = "Next Category"

                ' On the last category there is no next one, so Continue is disabled.
                If cmbVideoCategories.SelectedIndex = cmbVideoCategories.Items.Count - 1 Then
                    btnContinue.Enabled = False
                Else
                    btnContinue.Enabled = True
                End If
            End If
        ElseIf VideoPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            ' Playing again, whether by replay, next video or user action, cancels any pending
            ' countdown.
            Timer2.Enabled = False 'disable timer for countdown

            pnlAutoPlay.Visible = False
            countdown = 10 'reset countdown time
            lblCountdown.Text = $"Playing in: {countdown}"
            ' Starts sampling the position for percentageWatched.
            watchTimer.Start()
        ElseIf VideoPlayer.playState = WMPLib.WMPPlayState.wmppsTransitioning Then
            ' Only every second transition logs, and only if something was watched. logPercentage
            ' resets percentageWatched to 0, so a video already logged at media end is not logged
            ' again here.
            If transitionCount Mod 2 = 0 And percentageWatched > 0 Then
                logPercentage()
            End If
            transitionCount += 1
        End If

    End Sub
    ''' <summary>
    ''' One handler for three buttons, told apart by sender name. The Stop button only cancels the
    ''' countdown and hides the panel.
    ''' </summary>
    Private Sub autoPlayBtns(sender As Object, e As EventArgs) Handles btnStopAutoPlay.Click, btnContinue.Click, btnReplay.Click
        Timer2.Enabled = False
        pnlAutoPlay.Visible = False
        countdown = 10 'reset countdown time
        lblCountdown.Text = $"Playing in: {countdown}"


        If sender.name = "btnContinue" Then  'continue
            ' The button caption doubles as the mode. It must match the text set in
            ' PlayStateChange.
            If btnContinue.Text = "Play next Video" Then
                navButtons(btnNextVideo, e)
            Else ' go to next category
                ' if this conditional is called you can move the next category, Select it check for the first video.
                If cmbVideoCategories.SelectedIndex < cmbVideoCategories.Items.Count - 1 Then
                    cmbVideoCategories.SelectedIndex += 1 'should select the first video of the next category

                    ' Tag holds the category index being played, so PlayStateChange can re-select
                    ' that category at media end.
                    VideoPlayer.Tag = cmbVideoCategories.SelectedIndex
                    LV2.SelectedIndices.Clear() 'clear the selection to play the first video
                    ' At most one empty category is skipped. If the one after is empty too,
                    ' nothing plays.
                    If LV2.Items.Count = 0 Then 'if new category is blank run the next category again

                        ' if this conditional is called you can move the next category, Select it check for the first video.
                        If cmbVideoCategories.SelectedIndex < cmbVideoCategories.Items.Count - 1 Then
                            cmbVideoCategories.SelectedIndex += 1 'should select the first video of the next category

                            VideoPlayer.Tag = cmbVideoCategories.SelectedIndex
                            LV2.SelectedIndices.Clear() 'clear the selection to play the first video
                            If LV2.Items.Count = 0 Then ' no need to go any further.
                                Exit Sub
                            Else
                                LV2.Items(0).Selected = True
                            End If
                            LV2_DoubleClick(sender, e)
                        End If
                    Else
                        LV2.Items(0).Selected = True
                        LV2_DoubleClick(sender, e)
                    End If
                End If
            End If

        ElseIf sender.name = "btnReplay" Then
            VideoPlayer.Ctlcontrols.play()
        End If

    End Sub
    ''' <summary>
    ''' Finds the playing item by comparing the player URL with videoUrl plus the file name in
    ''' sub-item 2. If nothing matches, the current index stays 0 and the next is 1. Returns Nothing
    ''' at the end of the list. Example: 4 items, playing index 2 gives "3"; playing index 3 gives
    ''' Nothing.
    ''' </summary>
    Private Function determineNextVideo() As String
        Dim IndexCurrVid As Integer = 0
        Dim indexNextVid As Integer = 0
        For index As Integer = 0 To LV2.Items.Count - 1 ' find index of current
            If LV2.Items(index).Text = "" Then Continue For
            If VideoPlayer.URL = videoUrl & LV2.Items(index).SubItems(2).Text Then
                IndexCurrVid = index
                Exit For
            End If

        Next
        indexNextVid = IndexCurrVid + 1 ' determine index

        'determines end of category
        If indexNextVid > LV2.Items.Count - 1 Then Return Nothing
        'determines if the video has been removed, Finds the next non blank tiltle
        If LV2.Items(indexNextVid).Text = "" Then indexNextVid += 1


        ' Only one blank (removed) title is skipped. A blank last item also ends the category.
        If indexNextVid > LV2.Items.Count - 1 Then Return Nothing ' end last video

        Return indexNextVid
    End Function

#End Region
#Region "Video Countdown"
    ''' <summary>
    ''' Counts down from 10 on each tick and plays the next video when it reaches 0.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        countdown -= 1
        If countdown > 0 Then
            lblCountdown.Text = $"Playing in: {countdown}"
        Else ' 0 seconds is up
            Timer2.Enabled = False
            pnlAutoPlay.Visible = False
            countdown = 10 'reset countdown time
            lblCountdown.Text = $"Playing in: {countdown}"

            ' Reset before navigating, so the next media-end starts from 10.
            navButtons(btnNextVideo, e)
        End If
    End Sub

#End Region
#Region "Percentage"
    Private Sub watchTimer_Tick(sender As Object, e As EventArgs) Handles watchTimer.Tick
        If VideoPlayer.currentMedia IsNot Nothing Then
            Dim currentPositionInSeconds As Double = VideoPlayer.Ctlcontrols.currentPosition
            Dim videoDurationInSeconds As Double = VideoPlayer.currentMedia.duration
            Debug.WriteLine($"currentPos secs: {currentPositionInSeconds}")
            Debug.WriteLine($"durr secs: {videoDurationInSeconds}")
            ' Make sure media is loaded
            If videoDurationInSeconds > 0 Then
                ' Make sure it's actually playing and we've watched more than 5 seconds. If not, exit here.
                If currentPositionInSeconds <= 5 Then Exit Sub

                ' If the current position is with 7 seconds of the end, that's close enough, so set percentage to 100%
                If currentPositionInSeconds > videoDurationInSeconds - 7 Then percentageWatched = 100


                ' Only update the percentage if it hasn't already reached 100%
                If percentageWatched < 100 Then
                    ' This is the last position, not the furthest, so seeking back lowers it until
                    ' it reaches 100. Example: 120 s video at 60 s gives 50; from 113 s on it is
                    ' 100 and stays there until logged.
                    percentageWatched = (currentPositionInSeconds / videoDurationInSeconds) * 100
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes "Category | Title - N% Watched". determineVideos, watchReportData and watched all
    ''' parse this exact shape, so keep " | ", " - " and "% Watched" in step with them. At 99 or
    ''' more it logs "100% Watched"; 42.567 logs "42.57% Watched".
    ''' </summary>
    Private Sub logPercentage()
        If percentageWatched = 0 Then Exit Sub 'if not watched dont log that you watched it.

        Dim dataToAdd As String = ""

        If cmbVideoCategories.Text = "All" Then ' find given data
            'Get current data
            If LV2.Items.Count > 0 Then

                For index As Integer = 0 To LV2.Items.Count - 1
                    If Not LV2.Items(index).Text.Contains(lblVideoTitle.Tag) Then Continue For 'if the video title is not in the LV2 item it cant be what you are working with right now.
                    Dim data() As String = LV2.Items(index).Text.Split("|")
                    Dim catSeq() As String = lblCategoryAndSeq.Text.Split(":")

                    If data(0).Trim = catSeq(0).Trim Then

                        dataToAdd = data(0).Trim 'Add current info to data

                        Exit For
                    End If
                Next
            Else
                ' With an empty list in the "All" view, the category comes from the label's Tag.
                If lblCategoryAndSeq.Tag IsNot Nothing Then dataToAdd = lblCategoryAndSeq.Tag
            End If

        Else
            dataToAdd = cmbVideoCategories.Text
        End If

        If dataToAdd <> "" Then dataToAdd &= " | " 'determine if adding a divider is necessary


        'get SHORT File name
        If lblVideoTitle.Tag = "Video Title" Then
            dataToAdd &= lblVideoTitle.Text
        Else
            dataToAdd += lblVideoTitle.Tag
        End If

        ' log the percentage
        If percentageWatched < 99 Then
            logScan(600, "Help Video Watched", $"{dataToAdd} - {Math.Round(percentageWatched, 2)}% Watched") ' Log the viewage
            percentageWatched = 0
        Else
            logScan(600, "Help Video Watched", $"{dataToAdd} - 100% Watched")
            percentageWatched = 0
        End If

        ' Reloads the list after logging, so on media end the next index is worked out from the
        ' reloaded list.
        loadVideoList(cmbVideoCategories.Text)
    End Sub

#End Region

#Region "Report"
    Private Sub lblVideoReports_Click(sender As Object, e As EventArgs) Handles lblVideoReports.DoubleClick

        ' title 
        Dim reportTitle As String = sender.text ' grab title
        ' columns
        Dim columns As String = "Time Stamp_200, User_100,Video/Percentage Watched_300" 'define Columns
        'Grid Data
        Dim data As String(,) = dbWatchDataReport(startDt.Value, endDt.Value, cmbReportCategory.Text) ' select watched info between given dates
        ' show report
        ShowReport(reportTitle, columns, data)

    End Sub

    Private Sub lblAllTimeVideoReports_DoubleClick(sender As Object, e As EventArgs) Handles lblAllTimeVideoReports.DoubleClick

        ' title 
        Dim reportTitle As String = sender.text ' grab title
        ' columns
        Dim columns As String = "Time Stamp_200, User_100,Video/Percentage Watched_300" 'define Columns
        'Grid Data
        Dim data As String(,) = dbWatchDataReport("", "", "All") ' select all watched info
        ' show report
        ShowReport(reportTitle, columns, data)

    End Sub
    Private Sub lblAllTimeTotalViews_DoubleClick(sender As Object, e As EventArgs) Handles lblAllTimeTotalViews.DoubleClick

        ' View Counts
        Dim watchData As String()

        watchData = dbVideoWatchCount("", "", "All") 'get all watched videos
        Dim videoTitles As New List(Of String) 'get currently watched videoTitles

        ' get videos watched
        determineVideos(watchData, videoTitles)

        ' walk through data , arrange it
        Dim data As String(,) = watchReportData(videoTitles.ToArray, watchData)


        ' title 
        Dim reportTitle As String = sender.text ' grab title
        ' columns
        Dim columns As String = "Video Name_200, Partial Views_100, 100% Views_100, External Views_100, Total View Count_125" 'define Columns

        'ShowReport
        ShowReport(reportTitle, columns, data)
    End Sub


    Private Sub lblTotalViews_DoubleClick(sender As Object, e As EventArgs) Handles lblTotalViews.DoubleClick
        ' View Counts
        Dim watchData As String()

        watchData = dbVideoWatchCount(startDt.Value, endDt.Value, cmbReportCategory.Text) 'get watched videos between given dates
        Dim videoTitles As New List(Of String) 'get currently watched videoTitles

        ' get videos watched
        determineVideos(watchData, videoTitles)

        ' walk through data , arrange it
        Dim data As String(,) = watchReportData(videoTitles.ToArray, watchData)


        ' title 
        Dim reportTitle As String = sender.text ' grab title
        ' columns
        Dim columns As String = "Video Name_200, Partial Views_100, 100% Views_100, External Views_100, Total View Count_125" 'define Columns

        'ShowReport
        ShowReport(reportTitle, columns, data)
    End Sub

#Region "subs"
    Private Sub lblShowReport_Click(sender As Object, e As EventArgs) Handles lblShowReport.Click
        pnlReport.Visible = True
        pnlHelpSearchMaint.Visible = False


        ' Sizes are kept as Point, so the form size is converted to compare.
        If CType(Me.Size, Point) <> maintSize Then 'and is the wrong size.... then change size to the maintSize
            Me.Size = maintSize
        End If

    End Sub
    Private Sub btnCloseReport_Click(sender As Object, e As EventArgs) Handles btnCloseReport.Click
        pnlReport.Visible = False
        pnlHelpSearchMaint.Visible = True

        ' The size is only restored when the first tab is showing.
        If txtDescDisplay.Text = "" And tabControl.SelectedIndex = 0 Then
            Me.Size = startSize 'give the form the start size
        ElseIf tabControl.SelectedIndex = 0 Then
            Me.Size = InfoSize
            txtDescDisplay.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Collects distinct titles, the part before " - ", in first-seen order. A row with no " - "
    ''' contributes the whole row.
    ''' </summary>
    Private Sub determineVideos(watchdata As String(), ByRef videoTitlesList As List(Of String))
        For row As Integer = 0 To UBound(watchdata)
            Dim rowUbound() As String = Split(watchdata(row), " - ")
            If videoTitlesList.Count = 0 Then  ' first video in the list Automatic add
                videoTitlesList.Add(rowUbound(0))
            Else ' check if the video has already been added.
                For index As Integer = 0 To videoTitlesList.Count - 1
                    If rowUbound(0) = videoTitlesList(index) Then Exit For 'name is already in list dont readd it.
                    If index = videoTitlesList.Count - 1 Then videoTitlesList.Add(rowUbound(0)) 'its the end of the list And its not in the list add it.
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' One row per title: partial views, 100% views, external views (rows with no " - " part) and
    ''' their total. Example: "Intro - 40% Watched", "Intro - 100% Watched", "Intro" gives 1, 1, 1,
    ''' 3.
    ''' </summary>
    Private Function watchReportData(videotitles As String(), watchdata As String()) As Array


        ' Sized before sorting. sortvideos only replaces the array when the count is unchanged, so
        ' the row count still fits.
        Dim data(videotitles.Length - 1, 4) As String
        sortvideos(videotitles)

        For row As Integer = 0 To UBound(videotitles)
            'row = each video title.

            Dim percentage As Integer = 0
            Dim exactPercentage As Integer = 0
            Dim videoCount As Integer = 0

            For r As Integer = 0 To UBound(watchdata)
                Dim rowSplit() As String = Split(watchdata(r), " - ") 'getting the title from the string.
                If rowSplit.Length > 1 Then 'split contains the title & Leaves off 100% watched if attached
                    ' The title must match exactly.
                    If rowSplit(0) = videotitles(row) Then
                        ' "100% Watched" is 12 characters, the tail of a full-view entry.
                        If _Right(watchdata(r), 12) = "100% Watched" Then
                            exactPercentage += 1
                            Continue For

                        Else
                            percentage += 1
                            Continue For
                        End If
                    End If
                Else ' External Viewing found
                    If rowSplit(0) = videotitles(row) Then videoCount += 1
                End If

            Next

            data(row, 0) = videotitles(row)
            data(row, 1) = percentage
            data(row, 2) = exactPercentage
            data(row, 3) = videoCount
            data(row, 4) = percentage + exactPercentage + videoCount

        Next
        Return data
    End Function
    ''' <summary>
    ''' Reorders titles by their order in the full video list, matched with Contains. If any title
    ''' matches no entry or more than one, the counts differ and the original order is kept.
    ''' </summary>
    Private Sub sortvideos(ByRef videotitles As String())

        Dim sortedVideos As New List(Of String)
        Dim data As String(,) = dbVideos("All")

        For index As Integer = 0 To UBound(data)
            For r As Integer = 0 To UBound(videotitles)
                If videotitles(r).Contains(data(index, 0)) Then sortedVideos.Add(videotitles(r))
            Next
        Next
        If UBound(videotitles) = sortedVideos.Count - 1 Then
            videotitles = sortedVideos.ToArray
        End If
    End Sub
    Private Sub lblShowReport_MouseEnter(sender As Object, e As EventArgs) Handles lblShowReport.MouseEnter
        Static nFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Underline)
        sender.Font = nFont
    End Sub

    Private Sub lblShowReport_Mouseleave(sender As Object, e As EventArgs) Handles lblShowReport.MouseLeave
        Static nFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        sender.Font = nFont
    End Sub
#End Region

#End Region
#Region "Common watched"
    ''' <summary>
    ''' True when the highest logged percentage for this category and title is above 20. Each entry
    ''' is stripped to its number: "Cat | Title - 45.5% Watched" becomes "45.5". Reading stops at
    ''' the first empty entry.
    ''' </summary>
    Private Function watched(cat As String, videoTitle As String) As Boolean
        Dim result As String() = dbWatchedVideo(cat, videoTitle)
        Dim Tp As Integer = 0
        For index As Integer = 0 To UBound(result)
            If result(index) = "" Then Exit For
            Dim data As String = result(index).Replace(cat, "").Replace(" | ", "").Replace(videoTitle, "").Replace(" - ", "").Replace("% Watched", "")
            If dbl(data) > Tp Then Tp = dbl(data)
        Next
        If Tp > 20 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region
    Public Enum Col
        index
        folder
        fileName
        title
        desc
        keywords
        category
    End Enum
    Public Enum vidCol
        title
        fileName
        desc
        keywords
        cat
    End Enum
End Class
