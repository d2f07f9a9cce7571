''' <summary>
''' Hosts each report or entry screen as a borderless child form inside its own tab page, opened
''' from the menu and closed from the menu or the tab popup. Every menu handler first stores a new
''' form in myFrm and may set shared filter values; AddTab then reads myFrm, so that assignment must
''' come before the AddTab call. The status label shows the Name of the form in the current tab, and
''' owner drawing marks the selected tab in bold on a lime background. In Dev mode the window and
''' menu are recoloured.
''' </summary>
Public Class frmBELRATO_Main
    Private myFrm As Form

    'Form Load Stuff
    Private Sub frmBELRATOMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The overview opens on startup. The status label is set here because the Selected handler
        ' only runs on later tab changes.
        myFrm = New frmBELRATO_Overview
        AddTab(mnuOverview.Text)
        statusLbl.Text = myFrm.Name

        If Dev Then Me.BackColor = DevColor
        If Dev Then MenuStrip.BackColor = DevColor
    End Sub

    'Add Forms
    Private Sub mnuBelratoPerformance_Click(sender As Object, e As EventArgs) Handles mnuOverview.Click
        myFrm = New frmBELRATO_Overview
        AddTab(mnuOverview.Text)
    End Sub
    Private Sub mnuBelratoEntry_Click(sender As Object, e As EventArgs) Handles mnuEntry.Click
        myFrm = New frmBELRATO_Entry
        AddTab(mnuEntry.Text)
    End Sub
    Private Sub mnuItems_Click(sender As Object, e As EventArgs) Handles mnuItems.Click
        myFrm = New frmBELRATO_Items
        AddTab(mnuItems.Text)
    End Sub
    Private Sub mnuEvents_Click(sender As Object, e As EventArgs) Handles mnuEvents.Click
        myFrm = New frmBELRATO_Events
        'default to past day for open dates
        frmBELRATO_Events_dt1 = calculateDaysBefore(1, CStr(Today), "")
        AddTab(mnuEvents.Text)
    End Sub
    Private Sub mnuOnHold_Click(sender As Object, e As EventArgs) Handles mnuOnHold.Click
        myFrm = New frmBELRATO_hold
        AddTab(mnuOnHold.Text)
    End Sub
    Private Sub mnuPastDue_Click(sender As Object, e As EventArgs) Handles mnuPastDue.Click
        myFrm = New frmBELRATO_Items
        'prevalue the range & status
        frmBELRATO_items_Range = 0
        frmBELRATO_items_Status = "Open"
        AddTab(mnuPastDue.Text)
    End Sub
    Private Sub mnuRejects_Click(sender As Object, e As EventArgs) Handles mnuReject.Click
        myFrm = New frmBELRATO_Events
        'prevalue the range & status
        frmBELRATO_Events_dt1 = calculateDaysBefore(1, CStr(Today), "")
        ' Rejects reuses the Events form with the same one-day date, plus an event filter value.
        frmBELRATO_Events_sEvent = "Reject"
        AddTab(mnuReject.Text)
    End Sub
    Private Sub mnuOptReport_Click(sender As Object, e As EventArgs) Handles mnuOptReport.Click
        myFrm = New frmBELRATO_Opts
        AddTab(mnuOptReport.Text)
    End Sub
    Private Sub mnuNorrevoReport_Click(sender As Object, e As EventArgs) Handles mnuNorrevoReport.Click
        myFrm = New frmBELRATO_Norrevo
        AddTab(mnuNorrevoReport.Text)
    End Sub
    Private Sub mnuActivity_Click(sender As Object, e As EventArgs) Handles mnuActivity.Click
        myFrm = New frmBELRATO_Activity
        AddTab(mnuActivity.Text)
    End Sub
    Private Sub mnuHourly_Click(sender As Object, e As EventArgs) Handles mnuHourly.Click
        myFrm = New frmBELRATO_Hourly
        AddTab(mnuHourly.Text)
    End Sub
    Private Sub BadgeRepringToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBadge.Click
        ' The default instance is shown modally and disposed afterwards, so VB creates a fresh
        ' badge form on the next click.
        frmBadge.ShowDialog()
        frmBadge.Dispose()
    End Sub

    'add a Tab
    Private Sub AddTab(name As String)
        ' Each call adds a new page, so clicking the same menu twice gives two independent tabs.
        With myFrm
            ' No MdiParent: Mono refuses a form with an MDI parent inside a tab page.
            'suppress close button
            .ControlBox = False
            ' TopLevel must be False before the form is parented to the tab page, because WinForms
            ' refuses to add a top-level form to a control.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None

            Dim newTab As New TabPage
            newTab.Name = .Name
            ' For example, a form titled Items opened from the Past Due menu gives the tab text
            ' "Items (Past Due)".
            newTab.Text = String.Format("{0} ({1})", .Text, name)
            TabControl1.TabPages.Add(newTab)
            .Parent = newTab
            TabControl1.SelectTab(newTab)
            .Show()
        End With
    End Sub

    'close 
    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click, popupClose.Click
        If TabControl1.SelectedTab IsNot Nothing Then
            ' Focus leaves the page first: Mono moves it out of a removed page through a stale tab index.
            ActiveControl = TabControl1
            ' Disposing the page removes it from the TabControl and disposes the hosted form,
            ' which is its child control.
            TabControl1.SelectedTab.Dispose()
        End If
    End Sub

    'Tab Changed
    Private Sub tabControl1_Selected(ByVal sender As Object, ByVal e As TabControlEventArgs) Handles TabControl1.Selected
        For Each TP As TabPage In TabControl1.TabPages
            If TP.TabIndex = TabControl1.SelectedTab.TabIndex Then
                ' The page Name was copied from the form Name in AddTab, so the label shows the
                ' form's Name.
                statusLbl.Text = TabControl1.SelectedTab.Name
            End If
        Next
    End Sub

    'Format Tab
    Private Sub TabControl1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Resize
        If Visible AndAlso TabControl1.SelectedTab IsNot Nothing Then
            ' This assumes that the form AddTab parented is the page's first control; the cast
            ' throws if it is not.
            Dim f As Form = CType(TabControl1.SelectedTab.Controls.Item(0), Form)
            If f.Name <> "frmBELRATO_Overview" Then 'we need to allow the grid to expand when maximizing
                f.WindowState = FormWindowState.Normal 'this way you know it is not maximized
                f.Width = TabControl1.Width
                ' The status strip height is subtracted so the hosted form does not run under it.
                f.Height = TabControl1.Height - StatusStrip.Height
            End If
        End If
    End Sub

    'Handle right click on tabs
    Private Sub TabControl1_MouseDown(sender As Object, e As MouseEventArgs) Handles TabControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            Popup.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    'Format tabs like a grid, can't change the properties within the designer cause it puts the dev dll path 
    Private Sub TabControl_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        ' Tabs are owner drawn, so text and background are painted here for each tab index.
        Dim tabTxt As String = CType(sender, TabControl).TabPages(e.Index).Text
        Dim g As Graphics = e.Graphics
        Dim tabFont As Font = CType(sender, TabControl).Font
        Dim tabTxtBrush As Brush = New SolidBrush(Color.Black)
        Dim tabSty As New StringFormat
        tabSty.Alignment = StringAlignment.Center
        tabSty.LineAlignment = StringAlignment.Center
        Dim tabBgr As RectangleF = CType(sender, TabControl).GetTabRect(e.Index)

        'set selected tab font to bold
        If (CType(sender, TabControl).SelectedIndex = e.Index) Then
            tabFont = New Font(tabFont, FontStyle.Bold)
            g.FillRectangle(Brushes.Lime, tabBgr)
        End If

        g.DrawString(tabTxt, tabFont, tabTxtBrush, tabBgr, tabSty)
        tabTxtBrush.Dispose()
        tabSty.Dispose()
        ' Only a bold font created above is disposed; the control's own Font is still in use by
        ' the control.
        If tabFont IsNot CType(sender, TabControl).Font Then tabFont.Dispose()
    End Sub

End Class
