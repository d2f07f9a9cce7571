' Hosts child forms as tabs. Each menu click puts a new form instance in myFrm, and AddTab turns
' it into a borderless, non-top-level control, places it on a new tab page, then selects and shows
' that page. The status label shows the selected tab's Name, which AddTab copies from the child
' form. Resizing stretches the hosted form to fill the tab control, and tabs are owner-drawn with
' the selected header bold on a lime fill.
Option Explicit On
Imports System.Windows.Forms

Public Class frmWIP_Main


    ''' <summary>
    ''' Holds only the most recently created child form; AddTab reads this field, so each handler
    ''' assigns it before calling AddTab.
    ''' </summary>
    Private myFrm As Form
    Private Sub frmWIP_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myFrm = New frmWIP_Overview
        AddTab(mnuOverview.Text)
        statusLbl.Text = myFrm.Name

        'Set screen for dev
        If Dev Then
            Me.BackColor = DevColor
        End If

        'Set menu for dev
        If Dev Then
            Me.MenuStrip.BackColor = DevColor
        End If
    End Sub
    Private Sub mnuOverview_Click(sender As Object, e As EventArgs) Handles mnuOverview.Click
        myFrm = New frmWIP_Overview
        AddTab(mnuOverview.Text)
    End Sub
    Private Sub mnuReview_Click(sender As Object, e As EventArgs) Handles mnuReview.Click
        myFrm = New frmWIP_Create_WO
        AddTab(mnuReview.Text)
    End Sub
    Private Sub mnuWorkOrders_Click(sender As Object, e As EventArgs) Handles mnuWorkOrders.Click
        myFrm = New frmWIP_Build_WO
        AddTab(mnuWorkOrders.Text)
    End Sub
    Private Sub mnuTransfer_Click(sender As Object, e As EventArgs) Handles mnuTransfer.Click
        myFrm = New frmWIP_Transfer
        AddTab(mnuTransfer.Text)
    End Sub
    Private Sub mnuFlags_Click(sender As Object, e As EventArgs) Handles mnuFlags.Click
        myFrm = New frmWIP_StockFlags
        AddTab(mnuFlags.Text)
    End Sub
    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click, popupClose.Click
        If TabControl1.SelectedTab IsNot Nothing Then
            ' Disposing the page removes it from TabControl1 and disposes the hosted form with it.
            TabControl1.SelectedTab.Dispose()
        End If
    End Sub
    Private Sub AddTab(name As String)
        With myFrm
            ' No MdiParent: Mono refuses a form with an MDI parent inside a tab page.
            .ControlBox = False
            ' A top-level form cannot be given a Parent, so this must be False before the form is
            ' placed on the tab page.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None

            Dim myTab As New TabPage
            With myTab
                .Name = myFrm.Name
                ' For example, a form whose Text is "Transfer" opened from a menu item "Stock"
                ' gets the tab title "Transfer (Stock)".
                .Text = String.Format("{0} ({1})", myFrm.Text, name)
            End With

            TabControl1.TabPages.Add(myTab)
            myFrm.Parent = myTab
            TabControl1.SelectTab(myTab)
            myFrm.Show()

        End With
    End Sub
    Private Sub tabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected

        For Each t As TabPage In Me.TabControl1.TabPages
            If t.TabIndex = TabControl1.SelectedTab.TabIndex Then
                statusLbl.Text = TabControl1.SelectedTab.Name
            End If
        Next
    End Sub
    Private Sub TabControl1_Resize(sender As Object, e As EventArgs) Handles TabControl1.Resize
        ' The Visible check skips resizes that happen while the form is still loading.
        If Me.Visible And TabControl1.TabCount > 0 Then
            ' The hosted form is the first control on the page because AddTab adds it as the
            ' page's only child.
            Dim tmpFrm As Form = CType(TabControl1.SelectedTab.Controls.Item(0), Form)
            If Not tmpFrm.Name = "frmBELRATO_Overview" Then
                tmpFrm.WindowState = FormWindowState.Normal
                tmpFrm.Width = TabControl1.Width
                ' Subtracts the status strip height so the child form stays clear of it.
                tmpFrm.Height = TabControl1.Height - StatusStrip.Height
            End If
        End If
    End Sub
    Private Sub TabControl1_MouseDown(sender As Object, e As MouseEventArgs) Handles TabControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The popup's close item shares mnuClose_Click, so right-clicking gives another way to
            ' close the selected tab.
            Popup.Show(DirectCast(sender, Control), e.Location)
        End If
    End Sub
    Private Sub TabControl_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem
        ' Get the item from the collection.
        Dim _TabControl As TabControl = CType(sender, TabControl)

        Dim _TabPage As TabPage = _TabControl.TabPages(e.Index)

        ' Draw a different background color, and don't paint a focus rectangle.
        Dim g As Graphics = e.Graphics
        Dim font As Font = _TabControl.Font
        Dim brush As New SolidBrush(Color.Black)
        Dim format As New StringFormat()
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center

        Dim _TabHeader As RectangleF = CType(_TabControl.GetTabRect(e.Index), RectangleF)

        If _TabControl.SelectedIndex = e.Index Then

            font = New Font(font, FontStyle.Bold)
            g.FillRectangle(Brushes.Lime, _TabHeader)

        End If

        'the following line will print the text in your tab
        g.DrawString(_TabPage.Text, font, brush, _TabHeader, format)
        brush.Dispose()
        format.Dispose()
        ' Only a bold Font created above is disposed; the control's own Font stays in use.
        If font IsNot _TabControl.Font Then font.Dispose()

    End Sub


End Class
