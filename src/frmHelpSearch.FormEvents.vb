' Drives the help search window. On load it colours the tabs, presets the date range to the
' current week, resets the search and loads the file list, then switches to the second tab when
' Tab is "Video". Right-clicking a list row stores its hit test in the shared hit field, which the
' menu handlers read to open, edit or delete that row's item. Editing copies a record from
' dbgetHelpFile into the maintenance panel. Changing product, category or file type reloads the
' file list and adjusts the product choices.
Imports System.ComponentModel
Imports System.Globalization

Partial Public Class frmHelpSearch
    Inherits System.Windows.Forms.Form

    Public WithEvents cmbVideoCategories As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Enter behaves like Tab. Focus moves forward through tab-stop controls, wrapping at the end,
    ''' and suppressing the key press stops the Enter from also reaching the focused control.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                SelectNextControl(ActiveControl, True, True, True, True)
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub frmHelpSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Dev Then BackColor = DevColor

        For i As Integer = 0 To Me.tabControl.TabCount - 1
            Me.tabControl.TabPages(i).BackColor = Me.BackColor
        Next

        If Me.tabControl.SelectedIndex = 0 Then Me.Size = startSize

        Dim firstWkDay As DayOfWeek = CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek
        ' Counts the days since the culture's first weekday. For example, Wednesday (3) with
        ' Monday (1) first gives (3-1+7) Mod 7 = 2, so the range starts on Monday. The +7 keeps
        ' the result non-negative when the first weekday's number is larger.
        Dim toDay As Integer = (CInt(Date.Today.DayOfWeek) - CInt(firstWkDay) + 7) Mod 7
        Dim firstDayOfWeek As Date = Date.Today.AddDays(-toDay)

        startDt.Value = firstDayOfWeek
        endDt.Value = Date.Today
        cmbReportCategory.SelectedIndex = 0

        lblShowReport.Visible = Programmer()

        resetSearch()
        enableControls(False)
        btnAdd.Visible = Programmer()
        popup.Visible = Programmer()
        btnSave.Tag = ""
        loadFiles()

        If Tab = "Video" Then
            tabControl.SelectedIndex = 1
        End If

    End Sub

    Private Sub frmHelpSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        ' frmLoaded is set before this second resetSearch, so this call sees the form as loaded,
        ' unlike the one in Load.
        frmLoaded = True
        resetSearch()

    End Sub

    Private Sub frmHelpSearch_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        logPercentage()
    End Sub

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = MouseButtons.Right And Programmer() Then
            ' LV1 captures hit only when Programmer() returns true, while LV2 captures it on any
            ' right-click.
            hit = Me.LV1.HitTest(e.Location)
            popup.Show(DirectCast(sender, Control), e.Location)
        End If
    End Sub

    Private Sub LV2_MouseDown(sender As Object, e As MouseEventArgs) Handles LV2.MouseDown
        If e.Button = MouseButtons.Right Then
            hit = LV2.HitTest(e.Location)
            videoPopup.Show(DirectCast(sender, Control), e.Location)
        End If
    End Sub

    Private Sub mnuOpenExternally_click(sender As Object, e As EventArgs) Handles mnuOpenExternally.Click
        ' A hit test over empty space returns a result whose Item is Nothing.
        If hit Is Nothing OrElse hit.Item Is Nothing Then Exit Sub
        ' The link is videoUrl followed by the text of the row's third column.
        Dim fn As String = String.Format("{0}{1}", videoUrl, hit.Item.SubItems(2).Text)
        openLink(fn)
        ' The logged detail is prefixed with the category unless "All" is selected.
        If cmbVideoCategories.Text = "All" Then
            logScan("600", $"Help Video opened Externally", hit.Item.Text)
        Else
            logScan("600", $"Help Video opened Externally", $"{cmbVideoCategories.Text} | {hit.Item.Text}")
        End If
    End Sub

    Private Sub mnumnuEditItem(sender As Object, e As EventArgs) Handles mnuEditItem.Click
        If hit Is Nothing OrElse hit.Item Is Nothing Then Exit Sub
        Me.Size = maintSize

        Dim fileArgs() As String = dbgetHelpFile(hit.Item.Text)
        enableControls(True)
        pnlHelpSearchMaint.Visible = True

        ' Indexes used here are 1 type, 2 name, 3 title, 4 description and 5 keywords. A type
        ' other than Video or Information leaves both boxes unchecked.
        If CStr(fileArgs(1)) = "Video" Then
            ckVideo.Tag = "True"
            ckInfo.Tag = "false"
        Else
            If CStr(fileArgs(1)) = "Information" Then
                ckInfo.Tag = "True"
                ckVideo.Tag = "False"
            Else
                ckVideo.Tag = "False"
                ckInfo.Tag = "False"
            End If
        End If

        ckVideo.Checked = CBool(ckVideo.Tag)

        ckInfo.Checked = CBool(ckInfo.Tag)

        ' The hidden state comes from the "[HIDDEN] " marker in the title.
        If fileArgs(3).Contains("[HIDDEN] ") Then
            ckHidden.Checked = True
            ckHidden.Tag = "True"
        Else
            ckHidden.Checked = False
            ckHidden.Tag = "False"
        End If


        ' Each Tag keeps the value as it was loaded, while Text holds the edited value.
        txtName.Tag = fileArgs(2)
        txtName.Text = txtName.Tag

        txtTitle.Tag = fileArgs(3)
        txtTitle.Text = txtTitle.Tag

        txtDesc.Tag = fileArgs(4)
        txtDesc.Text = txtDesc.Tag

        txtKeywords.Tag = fileArgs(5)
        txtKeywords.Text = txtKeywords.Tag

        If ckVideo.Checked Then
            populateVideoInfo(fileArgs)
        Else
            CheckProducts(fileArgs)
        End If

        setCategory(fileArgs)

        ' Holds field 0, the same value that delete passes to dbDeleteHelpLink.
        btnSave.Tag = $"{fileArgs(0)}"
    End Sub

    Private Sub MnuDeleteLink_Click(sender As Object, e As EventArgs) Handles MnuDeleteLink.Click
        If hit Is Nothing OrElse hit.Item Is Nothing Then Exit Sub
        Dim fileArgs() As String = dbgetHelpFile(hit.Item.Text)
        Dim msg As String = $"This will Delete the link for ""{fileArgs(3)}"""
        ' Cancel aborts; OK deletes the link and reloads the list.
        If MsgBox(msg, MsgBoxStyle.OkCancel, "Are You Sure ?") = MsgBoxResult.Cancel Then Exit Sub

        Dim success As Boolean = True
        dbDeleteHelpLink(fileArgs(0))

        loadFiles()

    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProduct.SelectedIndexChanged,
        cmbCategory.SelectedIndexChanged, cmbFileType.SelectedIndexChanged

        loadFiles()
        ' A late-bound Name lookup tells which of the three combo boxes raised the event.
        If DirectCast(sender, Object).name = "cmbFileType" Then
            populateCategories()
        End If
        If DirectCast(sender, Object).name = "cmbCategory" Then
            ' An index beyond DocumentCategories.Length, or a Video file type, locks the product
            ' box. The named categories force a fixed product index, and any other category stays
            ' at index 0.
            If cmbCategory.SelectedIndex > DocumentCategories.Length Or Me.cmbFileType.Text = "Video" Then
                cmbProduct.SelectedIndex = 0
                cmbProduct.Enabled = False

                If cmbCategory.Text = "Getting Started" Then
                    cmbProduct.SelectedIndex = 0
                ElseIf cmbCategory.Text = "Atlantic" Then
                    cmbProduct.SelectedIndex = 1
                ElseIf cmbCategory.Text = "Pacific" Then
                    cmbProduct.SelectedIndex = 3
                End If
            Else
                Me.cmbProduct.Enabled = True
            End If
        End If
    End Sub
End Class
