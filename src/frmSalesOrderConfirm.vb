''' <summary>
''' Shows a confirmation dialog that makes the user tick one checkbox for each supplied order detail
''' before OK can be pressed, and reports the outcome through the public OK flag. Callers fill
''' ConfirmData, show the form, then read OK after it closes. Any detail left empty has its panel
''' hidden and its box pre-ticked, so it never blocks OK.
''' </summary>
Public Class frmSalesOrderConfirm
    Private msg As String = "Please confirm this order is ready to be pushed to Netsuite." & vbNewLine & "Once pushed, customer will receive a sales order confirmation " & vbNewLine & "and this order will then appear on their nightly manifest."
    ''' <summary>
    ''' Slots 1 to 4 hold NORREVO, height, glass colour and hardware; slot 0 is never read. Fill them
    ''' before the form loads.
    ''' </summary>
    Public ConfirmData(4) As String
    ''' <summary>
    ''' Stays False unless the OK button closed the form, so closing the window any other way reads
    ''' as a cancel.
    ''' </summary>
    Public OK As Boolean = False


    Private Sub frmSalesOrderConfirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMsg.Text = msg
        ' An unset slot (Nothing) also equals "" in Visual Basic, so it is hidden too; ticking the
        ' hidden box lets the all-ticked rule still be met.
        If ConfirmData(1) = "" Then
            pnlNORREVO.Visible = False
            ckNORREVO.Checked = True
        End If
        If ConfirmData(2) = "" Then
            pnlHeight.Visible = False
            ckHeight.Checked = True
        End If
        If ConfirmData(3) = "" Then
            pnlGlass.Visible = False
            ckGlass.Checked = True
        End If
        If ConfirmData(4) = "" Then
            pnlColor.Visible = False
            ckColor.Checked = True
        End If

        ckNORREVO.Text = ConfirmData(1)
        ckHeight.Text = ConfirmData(2)
        ckGlass.Text = ConfirmData(3)
        ckColor.Text = ConfirmData(4)

    End Sub

    ''' <summary>
    ''' All four boxes share this handler, so any tick or untick recomputes the state; for example,
    ''' three of four ticked keeps OK disabled.
    ''' </summary>
    Private Sub ckNORREVO_CheckedChanged(sender As Object, e As EventArgs) Handles ckNORREVO.CheckedChanged, ckHeight.CheckedChanged, ckColor.CheckedChanged, ckGlass.CheckedChanged
        If ckNORREVO.Checked = True And ckHeight.Checked = True And ckGlass.Checked = True And ckColor.Checked = True Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        OK = True
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        OK = False
        Close()
    End Sub
End Class
