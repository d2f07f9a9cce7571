''' <summary>
''' Lets the user pick a cross-referenced part for thisVendor from the dbCrossRef table, either
''' preselected by matching thisItem or filtered by group. The caller sets thisVendor and thisItem
''' before showing the form. On close, thisItem and thisDesc hold the chosen part and description,
''' or empty strings after Cancel.
''' </summary>
Public Class frmDirectCrossRef
    Public thisVendor As String
    Public thisItem As String
    Public thisDesc As String
    ''' <summary>
    ''' Per row: column 0 key, 1 description, 2 and 3 vendor part numbers, 4 group number or empty.
    ''' </summary>
    Dim data(,) As String

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data = dbCrossRef()
        cmbGroup.SelectedIndex = 0
        lblVendor.Text = thisVendor
        If thisItem <> "" Then loadAllParts_findClosestMatch()
    End Sub

    Private Sub loadAllParts_findClosestMatch()
        Dim first As Integer

        cmbItems.Items.Clear()
        For i As Integer = 0 To UBound(data, 1)
            cmbItems.Items.Add(data(i, 0) & " : " & data(i, 1))
            ' Keeps the first row whose key starts with thisItem; later matches are skipped
            ' because first is then non-zero.
            If first = 0 And _Left(data(i, 0), Len(thisItem)) = thisItem Then first = i
        Next

        ' For C-AWMBN the message is skipped and row 0 is selected.
        If first = 0 And thisItem <> "C-AWMBN" Then
            MsgBox("There is no matching 3rd party hardware for " & thisItem & ".", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Cross Reference Missing")
            Me.Close()
        End If
        txtPart.Text = ""
        cmbItems.SelectedIndex = first
    End Sub

    Private Sub cmbGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroup.SelectedIndexChanged
        cmbItems.Items.Clear()
        For i As Integer = 0 To UBound(data, 1)
            If data(i, 4) <> "" Then
                ' Combo index is one above the group, so index 3 lists rows whose column 4 is 2.
                If CDbl(data(i, 4)) = cmbGroup.SelectedIndex - 1 Then
                    cmbItems.Items.Add(data(i, 0) & " : " & data(i, 1))
                End If
            End If
        Next
        txtPart.Text = ""
    End Sub
    Private Sub cmbItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbItems.SelectedIndexChanged
        Dim parts() As String

        ' The key is the text before " : ", matching how list entries are built.
        parts = Split(cmbItems.SelectedItem, " : ")
        For i As Integer = 0 To UBound(data, 1)
            If parts(0) = data(i, 0) Then
                ' CRL reads column 3, any other vendor column 2.
                If thisVendor = "CRL" Then
                    txtPart.Text = data(i, 3)
                Else
                    txtPart.Text = data(i, 2)
                End If
                txtDesc.Text = data(i, 1)
            End If
        Next
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cleared so the caller can tell the dialog was cancelled.
        thisItem = ""
        thisDesc = ""
        Me.Close()
    End Sub
    Private Sub txtpart_DoubleClick(sender As Object, e As EventArgs) Handles txtPart.DoubleClick, btnSelect.Click
        thisItem = txtPart.Text
        thisDesc = txtDesc.Text
        Me.Close()
    End Sub
End Class
