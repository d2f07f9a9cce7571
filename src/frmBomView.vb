''' <summary>
''' Shows the bill of materials last calculated for the unit (unitBOM): each assembly in bold with
''' its part lines indented under it, and the unit totals.
''' </summary>
Public Class frmBomView

    Private Sub frmBomView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        loadBom()
    End Sub

    Private Sub loadBom()
        LV1.Items.Clear()
        ' With no calculated BOM, the list stays empty and only the message shows.
        If unitBOM Is Nothing Then
            lblDesc.Text = "No BOM has been calculated"
            lblTotal.Text = ""
            Exit Sub
        End If
        lblDesc.Text = unitBOM.Desc

        ' One bold font is shared by every assembly row.
        Dim bold As New Font(LV1.Font, FontStyle.Bold)
        For i = 0 To unitBOM.BomItemCount - 1
            Dim assy As qeBOM = unitBOM(i)
            Dim itm As New ListViewItem(assy.Part)
            itm.SubItems.Add(assy.Desc)
            itm.SubItems.Add(CStr(assy.Qty))
            itm.SubItems.Add(assy.Uom)
            itm.SubItems.Add(assy.ListPrice.ToString("#,##0.00"))
            ' An assembly's net is computed here as ListPrice times Discount, e.g. 100.00 with
            ' Discount 0.8 shows 80.00, while part rows use their own NetPrice.
            itm.SubItems.Add((assy.ListPrice * assy.Discount).ToString("#,##0.00"))
            itm.Font = bold
            itm.BackColor = Color.Gainsboro
            LV1.Items.Add(itm)
            For j = 0 To assy.ItemCount - 1
                Dim part As qeBOM = assy(j)
                ' Four leading spaces indent each part under the assembly row just added above it.
                Dim sub1 As New ListViewItem("    " & part.Part)
                ' The instruction is appended after a space only when it is not empty.
                sub1.SubItems.Add(part.Desc & IIf(part.instruction <> "", " " & part.instruction, ""))
                ' Part quantities are rounded to three decimals, so 2.34567 shows 2.346.
                sub1.SubItems.Add(CStr(Math.Round(part.Qty, 3)))
                sub1.SubItems.Add(part.Uom)
                sub1.SubItems.Add(part.ListPrice.ToString("#,##0.00"))
                sub1.SubItems.Add(part.NetPrice.ToString("#,##0.00"))
                LV1.Items.Add(sub1)
            Next
        Next
        lblTotal.Text = $"Units: {unitBOM.Qty}     List: {unitBOM.BomListPrice.ToString("#,##0.00")}     Net: {unitBOM.BomNetPrice.ToString("#,##0.00")}"
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
