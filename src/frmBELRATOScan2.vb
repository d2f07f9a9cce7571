''' <summary>
''' Reads one barcode from a text box and reports it back to the caller. The caller sets scanType
''' before showing the form and reads [return] after it closes. A line break in the text marks the
''' end of the scan. The scan is then classified with mBELRATO.BC_toType and the form closes.
''' [return] stays empty when the code's type does not match the kind of scan requested.
''' </summary>
Public Class frmBELRATOScan2
    Public scanType As scanTypes
    Public [return] As String = ""
    Private scan As String = ""
    Private Sub frmBELRATOUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If scanType = scanTypes.other Then
            lblScan.Text = "Scan Rack, Department or Machine Bar Code"

        End If
    End Sub

    Private Sub frmBELRATOAdmin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If scanType = scanTypes.Admin Then
            lblResult.Text = "Admin Credentials Required"
        End If
        txtScan.Focus()
    End Sub

    Private Sub txtScan_TextChanged(sender As Object, e As EventArgs) Handles txtScan.TextChanged
        If txtScan.Text = "" Then Return
        ' Nothing happens until the text holds a newline, so a scanner's trailing Enter starts the
        ' read and partial input is ignored.
        If InStr(txtScan.Text, vbNewLine) > 0 Then
            scan = txtScan.Text.ToUpper
            readscan()
        End If

    End Sub

    Private Sub readscan()

        ' A User code offered during an Admin scan closes the form with [return] left empty.
        If mBELRATO.BC_toType(scan) = mBELRATO.BC_Types.User And scanType = scanTypes.Admin Then
            Close()
        ElseIf mBELRATO.BC_toType(scan) = mBELRATO.BC_Types.Admin OrElse mBELRATO.BC_toType(scan) = mBELRATO.BC_Types.User And scanType = scanTypes.User Then
            [return] = mBELRATO.CleanBC(scan)
        ElseIf (mBELRATO.BC_toType(scan) = mBELRATO.BC_Types.Rack Or mBELRATO.BC_toType(scan) = mBELRATO.BC_Types.Mach Or mBELRATO.BC_toType(scan) = mBELRATO.BC_Types.Dept) And (scanType <> scanTypes.Admin And Not scanType = scanTypes.User) Then
            [return] = scan
        End If

        Close()
    End Sub

    Public Enum scanTypes
        Admin
        User
        other
    End Enum
End Class
