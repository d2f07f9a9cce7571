''' <summary>
''' Lets the user pick a facility and an operator, then builds a badge QR code for that operator and
''' opens it. Operator rows are loaded into the names array, and column 1 of each row fills the
''' combo after a placeholder item. Selecting an operator copies the row's number and admin flag
''' into labels, which MakeBadge then reads.
''' </summary>
Public Class frmBadge
    Dim names(,) As String = {}
    Private Sub frmBadge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then BackColor = DevColor
        cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")
        loadusers()
    End Sub

    Private Sub loadusers()
        names = belratoBELRATOOperators(cmbFacility.Text)
        cmbOperator.Items.Clear()
        ' A Nothing result leaves the operator list empty, with no placeholder.
        If IsNothing(names) Then Return

        cmbOperator.Items.Add("Select Operator")
        Dim max = UBound(names, 1)
        For n = 0 To max
            cmbOperator.Items.Add(names(n, 1))
        Next
        cmbOperator.Text = "Select Operator"
    End Sub

    Private Sub cmbFacility_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged
        loadusers()
    End Sub

    Private Sub btnBarcode_Click(sender As Object, e As EventArgs) Handles btnBadge.Click
        ' Placeholder index 0 or a blank number returns without building a badge.
        If cmbOperator.SelectedIndex < 1 OrElse lblNumb.Text = "" Then Return
        Dim file = MakeBadge()
        openLink(file)
    End Sub

    Private Function MakeBadge() As String
        Dim typ As String = "BELRATO User"
        If lblAdmin.Text = "Admin" Then typ = "BELRATO Admin"
        Dim user = cmbOperator.Text
        Dim num = pad(lblNumb.Text, 6)
        Dim file = BadgeBarCode(String.Format("QR{0}", num), user, typ)
        Return file
    End Function

    Private Sub cmbOperator_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOperator.SelectedIndexChanged
        If cmbOperator.SelectedIndex > 0 Then
            ' Index 0 is the placeholder, so combo index 3 reads names row 2.
            Dim x = cmbOperator.SelectedIndex - 1
            lblNumb.Text = names(x, 0)
            If names(x, 2) = 1 Then
                lblAdmin.Text = "Admin"
            Else
                lblAdmin.Text = ""
            End If
        Else
            lblNumb.Text = ""
            lblAdmin.Text = ""
        End If
    End Sub
End Class
