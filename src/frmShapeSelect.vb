''' <summary>
''' Lists each static Bitmap resource whose name starts with "_" as a shape, and keeps the chosen
''' code in myShape. Loading clears and rebuilds the list and highlights the item whose code equals
''' myShape. Select or double-click copies the highlighted item's code back into myShape and closes
''' the form.
''' </summary>
Public Class frmShapeSelect
    ''' <summary>
    ''' Shape code. Set it before ShowDialog to mark the current shape and read it afterwards.
    ''' Cancel leaves it as it was.
    ''' </summary>
    Public myShape As String = ""

    Private Sub frmShapeSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        loadShapes()
    End Sub

    Private Sub loadShapes()
        ' Every shape picture is a My.Resources bitmap named "_" plus the shape code.
        Dim props As New List(Of Reflection.PropertyInfo)
        ' NonPublic is included because My.Resources properties are normally declared Friend.
        For Each p As Reflection.PropertyInfo In GetType(My.Resources.Resources).GetProperties(Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
            If p.Name.StartsWith("_") AndAlso p.PropertyType Is GetType(Bitmap) Then props.Add(p)
        Next
        ' An ordinal sort orders by character code, so "_10" comes before "_2" because '1' sorts
        ' below '2'.
        props.Sort(Function(a, b) String.CompareOrdinal(a.Name, b.Name))

        lvShapes.Items.Clear()
        imgShapes.Images.Clear()
        For Each p As Reflection.PropertyInfo In props
            Dim code As String = p.Name.Substring(1)
            ' The image is stored under the property name, which the list item then uses as its
            ' image key.
            imgShapes.Images.Add(p.Name, CType(p.GetValue(Nothing, Nothing), Bitmap))
            Dim X As New ListViewItem(code, p.Name)
            X.Tag = code
            lvShapes.Items.Add(X)
            If code = myShape Then
                X.Selected = True
                X.Focused = True
            End If
        Next
        If lvShapes.SelectedItems.Count > 0 Then lvShapes.SelectedItems(0).EnsureVisible()
    End Sub

    Private Sub pickShape()
        ' With nothing selected, myShape keeps its value and the form stays open.
        If lvShapes.SelectedItems.Count = 0 Then Exit Sub
        myShape = lvShapes.SelectedItems(0).Tag
        Me.Close()
    End Sub

    Private Sub lvShapes_DoubleClick(sender As Object, e As EventArgs) Handles lvShapes.DoubleClick
        pickShape()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        pickShape()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
