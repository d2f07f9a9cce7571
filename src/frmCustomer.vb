''' <summary>
''' Customer picker. The pick comes back in customer (the tbl_customers row from dbCustomer), or,
''' with temp set, in tempCustomer (number, name). Cancel leaves both as they were.
''' </summary>
Public Class frmCustomer
    Public cust As String = ""
    Public cloc As String = ""
    ''' <summary>
    ''' -1 picks a customer for a contract: every branch is listed.
    ''' </summary>
    Public special As Integer
    Public temp As Boolean
    Private custs(,) As String

    Private Sub frmCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        custs = dbCustomers()
        cmbLoc.Items.Add("All")
        For r = 0 To UBound(custs)
            If custs(r, 3) <> "" AndAlso Not cmbLoc.Items.Contains(custs(r, 3)) Then cmbLoc.Items.Add(custs(r, 3))
        Next
        If special = -1 OrElse Not cmbLoc.Items.Contains(cloc) Then cloc = "All"
        txtSearch.Text = cust
        ' Selecting the branch fills the list.
        cmbLoc.SelectedItem = cloc
    End Sub

    ''' <summary>
    ''' Lists the customers of the chosen branch whose number, name or company contains the search
    ''' text.
    ''' </summary>
    Private Sub filter_Changed(sender As Object, e As EventArgs) Handles txtSearch.TextChanged, cmbLoc.SelectedIndexChanged
        If cmbLoc.SelectedIndex < 0 Then Exit Sub
        Dim s As String = txtSearch.Text.Trim.ToLower
        LV1.Items.Clear()
        For r = 0 To UBound(custs)
            If cmbLoc.Text <> "All" AndAlso custs(r, 3) <> cmbLoc.Text Then Continue For
            If s <> "" AndAlso Not (custs(r, 0).ToLower.Contains(s) OrElse custs(r, 1).ToLower.Contains(s) OrElse custs(r, 2).ToLower.Contains(s)) Then Continue For
            LV1.Items.Add(New ListViewItem(New String() {custs(r, 0), custs(r, 1), custs(r, 2), custs(r, 3)}))
        Next
        If LV1.Items.Count > 0 Then LV1.Items(0).Selected = True Else lblAddress.Text = ""
    End Sub

    Private Sub LV1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV1.SelectedIndexChanged
        lblAddress.Text = ""
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        ' Default (seq 1) address: line 1, line 2, city, state, zip.
        Dim adr() As String = dbCustDefaultAddress(LV1.SelectedItems(0).Text)
        If adr.Length > 8 AndAlso adr(0) <> "" Then
            lblAddress.Text = String.Format("{0} {1}{2}{3}, {4} {5}", adr(3), adr(4), vbNewLine, adr(6), adr(7), adr(8))
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, LV1.DoubleClick
        If LV1.SelectedItems.Count = 0 Then Exit Sub
        Dim number As String = LV1.SelectedItems(0).Text
        If temp Then
            tempCustomer = New String() {number, LV1.SelectedItems(0).SubItems(1).Text}
        Else
            customer = dbCustomer(number)
        End If
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
