''' <summary>
''' Picks the project units that a sales order makes. results holds one row per unit touched:
''' serial, quantity made on this order, and whether the unit is now complete ("True"/"False").
''' closeAllName is the project name when all its other units are to be closed, else "".
''' </summary>
Public Class frmProjectSelect
    Public thisCust As String = ""
    Public totalQty As Integer = 0
    ''' <summary>
    ''' Starts as a zero-row array, and Cancel resets it to that, so a caller that finds no rows
    ''' knows nothing was chosen.
    ''' </summary>
    Public results As String(,) = New String(-1, -1) {}
    Public closeAllName As String = ""

    Private Sub frmProjectSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        lblQty.Text = $"Units on this order: {totalQty}"
        Dim names As String(,) = dbSelectProjectNames(thisCust)
        ' UBound reads the first dimension, so an empty result with an upper bound of -1 adds no
        ' items.
        For i = 0 To UBound(names)
            cmbProject.Items.Add(names(i, 0))
        Next
        ' Setting SelectedIndex raises SelectedIndexChanged, so a customer with only one project
        ' gets its units loaded without a click.
        If cmbProject.Items.Count = 1 Then cmbProject.SelectedIndex = 0
    End Sub

    Private Sub cmbProject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProject.SelectedIndexChanged
        loadUnits()
    End Sub

    ''' <summary>
    ''' The open units of the project (pro_master rows with status below 3).
    ''' </summary>
    Private Sub loadUnits()
        DGV.Rows.Clear()
        Dim units As String(,) = dbSelectProjects(cmbProject.Text, thisCust)
        For i = 0 To UBound(units)
            ' The units-made figure is rounded to a whole number, and each row starts with 0 for
            ' this order and unchecked.
            DGV.Rows.Add(units(i, 5), units(i, 0), units(i, 8), units(i, 6), CStr(CInt(dbl(units(i, 19)))), "0", False)
        Next
        ' A project of one unit takes the whole order.
        If DGV.Rows.Count = 1 Then
            DGV.Rows(0).Cells(colThis.Index).Value = CStr(totalQty)
            markComplete(DGV.Rows(0))
        End If
    End Sub

    Private Sub markComplete(row As DataGridViewRow)
        Dim qty As Double = dbl(row.Cells(colQty.Index).Value)
        Dim made As Double = dbl(row.Cells(colMade.Index).Value) + dbl(row.Cells(colThis.Index).Value)
        ' For example, qty 5, made 3 and this order 2 gives 5 >= 5, which is True; a quantity of 0
        ' is never complete.
        row.Cells(colComplete.Index).Value = qty > 0 AndAlso made >= qty
    End Sub

    Private Sub DGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        If e.RowIndex < 0 OrElse e.ColumnIndex <> colThis.Index Then Exit Sub
        Dim cell As DataGridViewCell = DGV.Rows(e.RowIndex).Cells(e.ColumnIndex)
        ' Negative entries become "0", and fractions are rounded by CInt, so the sum in
        ' btnOK_Click adds whole units.
        cell.Value = CStr(Math.Max(0, CInt(dbl(cell.Value))))
        markComplete(DGV.Rows(e.RowIndex))
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Committing a cell still being edited runs CellEndEdit first, so the totals below include
        ' the last entry.
        DGV.EndEdit()
        If cmbProject.SelectedIndex < 0 Then
            MsgBox("Select the project", MsgBoxStyle.Exclamation, "Project")
            Exit Sub
        End If

        Dim rows As New List(Of DataGridViewRow)
        Dim sum As Integer = 0
        For Each r As DataGridViewRow In DGV.Rows
            Dim q As Integer = CInt(dbl(r.Cells(colThis.Index).Value))
            sum += q
            ' A unit with 0 on this order is still returned when it is checked complete.
            If q > 0 OrElse CBool(r.Cells(colComplete.Index).Value) Then rows.Add(r)
        Next
        ' A mismatch only warns; Yes keeps the uneven split.
        If sum <> totalQty Then
            If MsgBox($"{sum} units are given to the project, the order has {totalQty}." & vbCrLf & "Continue ?", MsgBoxStyle.YesNo, "Project") = MsgBoxResult.No Then Exit Sub
        End If

        ' With no kept rows this gives a zero-row array, so the loop below does not run.
        results = New String(rows.Count - 1, 2) {}
        For i = 0 To rows.Count - 1
            results(i, mSalesOrder.result.Serial) = CStr(rows(i).Cells(colSerial.Index).Value)
            results(i, mSalesOrder.result.Qty) = CStr(CInt(dbl(rows(i).Cells(colThis.Index).Value)))
            results(i, mSalesOrder.result.Complete) = CStr(CBool(rows(i).Cells(colComplete.Index).Value))
        Next
        closeAllName = IIf(ckCloseAll.Checked, cmbProject.Text, "")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        results = New String(-1, -1) {}
        closeAllName = ""
        Me.Close()
    End Sub
End Class
