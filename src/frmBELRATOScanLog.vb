Public Class frmBELRATOScanLog
    ''' <summary>
    ''' The tbl_BELRATO id of the piece. Set it before ShowDialog.
    ''' </summary>
    Public belratoID As String = ""

    ''' <summary>
    ''' Column indexes of a tbl_scan_log row as dbBELRATOScans returns it (SELECT *).
    ''' </summary>
    Private Enum Col
        tStamp = 0
        serial = 1
        itemCode = 2
        eventDesc = 3
        user = 4
        belratoID = 5
        eventName = 6
        rack = 7
    End Enum

    Private Sub frmBELRATOScanLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
        loadPiece()
        loadData()
    End Sub

    Private Sub loadPiece()
        ' tbl_BELRATO columns: 4 status, 5 glassid, 16 glass, 17/18 w1/h1, 23 shape,
        ' 35 lastevent, 41/42 width/height (used when set, as in the BELRATO lists).
        Dim ar() As String = belratoGetGlassItem(belratoID)
        If ar Is Nothing OrElse UBound(ar) < 42 OrElse ar(0) = "" Then
            lblPiece.Text = String.Format("BELRATO ID {0} not found", belratoID)
            Exit Sub
        End If
        Dim w As String = If(ar(41) <> "", ar(41), ar(17))
        Dim h As String = If(ar(42) <> "", ar(42), ar(18))
        lblPiece.Text = String.Format("{0}   {1}   {2} x {3}   Shape {4}   Status {5}   Last Event {6}",
                                      ar(5), ar(16), Frac(w), Frac(h), ar(23),
                                      belratoStatus_ToString(CInt(dbl(ar(4)))), ar(35))
    End Sub

    Private Sub loadData()
        Dim DS(,) As String = dbBELRATOScans(belratoID)
        Dim Items As New List(Of ListViewItem)
        For i = 0 To UBound(DS)
            Dim X As New ListViewItem(CDate_(DS(i, Col.tStamp), "MM/dd/yy hh:mm tt"))
            X.SubItems.Add(DS(i, Col.eventName))
            X.SubItems.Add(DS(i, Col.eventDesc))
            X.SubItems.Add(DS(i, Col.user))
            X.SubItems.Add(DS(i, Col.rack))
            Items.Add(X)
        Next
        lv1.Items.Clear()
        lv1.Items.AddRange(Items.ToArray)
        lblCount.Text = String.Format("{0} Scans", Items.Count)
    End Sub

End Class
