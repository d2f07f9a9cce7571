''' <summary>
''' Lists sub-assemblies for Serial, which must be set before loading, with right-click actions and
''' log reports. A right-click records the clicked cell in hit; the popup handlers then copy that
''' cell or map the row's rack value.
''' </summary>
Public Class frmAssemblyStatus
	Public Serial As String
	Dim hit As ListViewHitTestInfo
	''' <summary>
	''' Column indexes into each row returned by dbGetSubAssemblies.
	''' </summary>
	Enum ass
		serial
		item
		tType
		bld
		shp
		nsid
		nsName
		TS
		qty
		iType
		done
		loc
		rack
		user
		status
	End Enum
	Private Sub frmAssemblyStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Text &= String.Format(" for {0}", Serial)
		Dim arr(,) As String = dbGetSubAssemblies(Serial)
		For I As Integer = 0 To UBound(arr)
			Dim L As New ListViewItem(arr(I, ass.serial))
			' Display order is serial, qty, item, status, rack, so rack lands at sub-item index 4.
			L.SubItems.Add(arr(I, ass.qty))
			L.SubItems.Add(arr(I, ass.item))
			L.SubItems.Add(arr(I, ass.status))
			L.SubItems.Add(arr(I, ass.rack))
			LV1.Items.Add(L)
		Next
	End Sub

	Private Sub rptTrnLog_Click(sender As Object, e As EventArgs) Handles rptTrnLog.Click
		' A typed serial is kept in Serial, so later report clicks skip the prompt; a cancelled
		' prompt returns an empty string and exits.
		If Serial = "" Then Serial = InputBox("Enter Serial Number", "Transactions")
		If Serial = "" Then Exit Sub

		frmTransLog.Serial = Serial
		frmTransLog.ShowDialog()
		frmTransLog.Dispose()
	End Sub

	Private Sub rptScnLog_Click(sender As Object, e As EventArgs) Handles rptScnLog.Click
		If Serial = "" Then Serial = InputBox("Enter Serial Number", "Transactions")
		If Serial = "" Then Exit Sub

		frmScanLog.Serial = Serial
		frmScanLog.ShowDialog()
		frmScanLog.Dispose()
	End Sub

	Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
		If e.Button = MouseButtons.Right Then
			hit = LV1.HitTest(e.Location)
			Popup.Show(sender, e.Location)
		End If
	End Sub

	Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
		If hit.SubItem IsNot Nothing Then
			Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
			If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
		End If
	End Sub

	Private Sub OpenGPS_Click(sender As Object, e As EventArgs) Handles openGPS.Click
		If hit.SubItem IsNot Nothing Then
			' Index 4 is the rack column; for example "45.1,-93.2" splits into two numeric parts
			' and opens a map query.
			Dim Loc As String = hit.Item.SubItems(4).Text
			If InStr(Loc, ",") > 0 Then
				Dim arr() As String = Split(Loc, ",")
				If IsNumeric(arr(0)) And IsNumeric(arr(1)) Then
					Dim url As String = "http://Google.com/maps?q=" & Loc
					openLink(url)
				End If
			End If
		End If
	End Sub
End Class
