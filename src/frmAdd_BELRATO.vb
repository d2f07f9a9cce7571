Public Class frmAdd_BELRATO
    ' The caller reads txtSerial, txtItem and txtQty after the dialog closes. They are cleared
    ' unless Add is pressed, so a cancelled dialog adds nothing.
    Private added As Boolean = False

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves on to the next box, as a scanner ends each code with it. On a button it
        ' still presses the button.
        If e.KeyCode = Keys.Enter AndAlso Not TypeOf Me.ActiveControl Is Button Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmAdd_BELRATO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor
    End Sub

    Private Sub frmAdd_BELRATO_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not added Then
            txtSerial.Text = ""
            txtItem.Text = ""
            txtQty.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The tbl_glass row for the serial and item typed, or Nothing when there is none.
    ''' </summary>
    Private Function lookupItem() As String()
        If Not IsNumeric(txtSerial.Text) OrElse Not IsNumeric(txtItem.Text) Then Return Nothing
        Dim gl() As String = dbGlsItem(CInt(txtSerial.Text), CInt(txtItem.Text))
        If gl Is Nothing OrElse UBound(gl) < 15 OrElse gl(0) = "" Then Return Nothing
        Return gl
    End Function

    Private Sub input_Leave(sender As Object, e As EventArgs) Handles txtSerial.Leave, txtItem.Leave
        lblGlass.Text = ""
        If txtSerial.Text = "" Or txtItem.Text = "" Then Exit Sub
        Dim gl() As String = lookupItem()
        If gl Is Nothing Then
            lblGlass.Text = "Item not found"
            Exit Sub
        End If
        ' tbl_glass: 2 qty, 10 width, 11 height, 12 shape, 15 glass
        lblGlass.Text = String.Format("{0}   {1} x {2}   Shape {3}   Qty {4}", gl(15), Frac(gl(10)), Frac(gl(11)), gl(12), gl(2))
        If txtQty.Text = "" Then txtQty.Text = CInt(dbl(gl(2)))
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If lookupItem() Is Nothing Then
            MsgBox("Serial and Item not found in glass", MsgBoxStyle.Exclamation, "Add")
            txtSerial.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtQty.Text) OrElse CInt(dbl(txtQty.Text)) < 1 Then
            MsgBox("Qty required", MsgBoxStyle.Exclamation, "Add")
            txtQty.Focus()
            Exit Sub
        End If
        added = True
        Me.Close()
    End Sub
End Class
