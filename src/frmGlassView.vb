''' <summary>
''' Shows the glass lites of the last calculated unit: the assemblies of unitBOM that carry a
''' glass lite, with size and glass, and the drawing of the selected lite.
''' </summary>
Public Class frmGlassView
    Private lites As New List(Of mShowerUnit.glsLite)

    Private Sub frmGlassView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        loadGlass()
    End Sub

    Private Sub loadGlass()
        LV1.Items.Clear()
        lites.Clear()
        If unitBOM Is Nothing Then
            lblDesc.Text = "No glass has been calculated"
            lblTotal.Text = ""
            Exit Sub
        End If
        lblDesc.Text = unitBOM.Desc

        Dim sqft As Double = 0
        For i = 0 To unitBOM.BomItemCount - 1
            Dim lite As mShowerUnit.glsLite = unitBOM(i).GlassLite
            If lite Is Nothing Then Continue For
            Dim itm As New ListViewItem(unitBOM(i).Part)
            itm.SubItems.Add(unitBOM(i).Desc)
            itm.SubItems.Add(CStr(unitBOM(i).Qty))
            itm.SubItems.Add(panelValue(lite, "GlassThick"))
            itm.SubItems.Add(panelValue(lite, "GlassColor"))
            itm.SubItems.Add(Frac(panelValue(lite, "maxWidth")))
            itm.SubItems.Add(Frac(panelValue(lite, "maxHeight")))
            itm.SubItems.Add(CStr(Math.Round(dbl(panelValue(lite, "glassSqFoot")), 2)))
            sqft += dbl(panelValue(lite, "glassSqFoot")) * unitBOM(i).Qty
            LV1.Items.Add(itm)
            lites.Add(lite)
        Next
        lblTotal.Text = $"Lites: {lites.Count}     Sq Ft: {Math.Round(sqft, 2)}     Weight: {BomWeight(unitBOM)} lbs"
        If LV1.Items.Count > 0 Then LV1.Items(0).Selected = True
    End Sub

    ''' <summary>
    ''' A value of the lite's drawing object (a cDraw panel or door); "" when it has none.
    ''' </summary>
    Private Function panelValue(lite As mShowerUnit.glsLite, name As String) As String
        If lite.panel Is Nothing Then Return ""
        Try
            Return CStr(CallByName(lite.panel, name, CallType.Get))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub LV1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV1.SelectedIndexChanged
        If LV1.SelectedIndices.Count = 0 Then Exit Sub
        PB1.Image = lites(LV1.SelectedIndices(0)).bmp
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
