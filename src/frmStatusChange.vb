''' <summary>
''' Writes a new status for the record keyed by SerialNum through mDataSQL.dbConfigUpdateStatus,
''' mirrors a matching code ("4", "5" or "7") into MyOrder(2), then closes the form.
''' </summary>
Public Class frmStatusChange
    Private Sub btnOrder_Click(sender As Object, e As EventArgs) Handles btnOrder.Click
        mDataSQL.dbConfigUpdateStatus(CStr(SerialNum), mDataSQL.ConfigStatus.Ordered)
        ' Set only after the database call returns, so a thrown update leaves MyOrder unchanged.
        MyOrder(2) = CStr(4)
        Me.Close()
    End Sub

    Private Sub btnShip_Click(sender As Object, e As EventArgs) Handles btnShip.Click
        mDataSQL.dbConfigUpdateStatus(CStr(SerialNum), mDataSQL.ConfigStatus.Shipped)
        MyOrder(2) = CStr(5)
        Me.Close()
    End Sub

    Private Sub btnDeliver_Click(sender As Object, e As EventArgs) Handles btnDeliver.Click
        mDataSQL.dbConfigUpdateStatus(CStr(SerialNum), mDataSQL.ConfigStatus.Delivered)
        MyOrder(2) = CStr(7)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closes without touching the database or MyOrder.
        Me.Close()
    End Sub
End Class
