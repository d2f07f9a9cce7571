''' <summary>
''' Fills LV with print log events for Serial and Dept, both set before loading, and titles the form
''' by department.
''' </summary>
Public Class frmPrintLog

	Public Serial As String
	Public Dept As String
	Private Sub frmPrintLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Any Dept other than "L" is titled Tempering.
		Me.Text = IIf(Dept = "L", "Logistics Dashboard ", "Tempering Dashboard ") & Me.Text & ": " & Serial
		Dim arr(,) As String = dbGetPrintLogEvents(Serial, Dept)
		Dim L As New List(Of ListViewItem)

		For I As Integer = 0 To UBound(arr)
			Dim item As New ListViewItem(arr(I, 0))
			item.SubItems.Add(arr(I, 1))
			L.Add(item)
		Next

		LV.Items.Clear()
		LV.Items.AddRange(L.ToArray)
	End Sub

End Class
