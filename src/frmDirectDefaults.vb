' Lets the user edit one customer's Direct defaults. On load, the current global options are saved
' to a temp XML file, then the customer's stored defaults are loaded into those globals and shown
' in the controls. Save, Reset and Cancel each restore the globals from that file and delete it,
' so the session's active options are restored to their pre-form values.
Imports QE_Creator.mDirectGlass
Imports QE_Creator.mGlobal

Public Class frmDirectDefaults

    ''' <summary>
    ''' Shared by Load and the three exit buttons; each exit reads it, then deletes it.
    ''' </summary>
    Dim tempFile As String = tmpPath & "tempDefault.xml"
    Public CustomerNumber As String

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(Me.ActiveControl, True, True, True, False)
            ' Keeps Enter from also reaching the control after focus moves.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmDefaults_Load(sender As Object, e As EventArgs) Handles Me.Load
        tCust1.Text = CustomerNumber
        tCust2.Text = dbCustomerName(CustomerNumber)

        ' Must come before the customer load, which overwrites these globals.
        saveDirectDefaults(tempFile)
        loadCustomerDirectDefaults(CustomerNumber, btnDefault, False)

        ckNORREVO.Checked = optNORREVO
        cmbColor.SelectedItem = optHDColor
        cmbGlass.SelectedItem = optGLColor
        cmbGTW_Standard.SelectedIndex = GTW_Standard

    End Sub

    Private Sub btnFabDetail_Click(sender As Object, e As EventArgs) Handles btnFabDetail.Click
        frmFabrication.ShowDialog()
        frmFabrication.Dispose()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If MsgBox("Are you sure you want to reset customer defaults to factory settings ?", vbYesNo, "Factory Reset") = vbYes Then
            ' Removes the customer's stored record, then restores the snapshot.
            dbDeleteCustomerDefault(CustomerNumber, "Direct")

            loadDirectDefaults(tempFile)
            Kill(tempFile)
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        loadDirectDefaults(tempFile)
        Kill(tempFile)
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If MsgBox("Changes will take effect on future configurations", vbOKCancel) = vbOK Then

            optNORREVO = ckNORREVO.Checked
            optHDColor = cmbColor.SelectedItem
            optGLColor = cmbGlass.SelectedItem
            GTW_Standard = cmbGTW_Standard.SelectedIndex

            ' Must run before the restore below, which replaces these globals with their pre-form
            ' values.
            saveCustomerDirectDefaults(CustomerNumber)
            loadDirectDefaults(tempFile)

            Kill(tempFile)
            Me.Close()
        End If
    End Sub

    Private Sub NotchHelpIcon_DoubleClick(sender As Object, e As EventArgs) Handles NotchHelpIcon.DoubleClick
        Dim link As String = url & "Documents/Clamp_Cutouts.jpg"
        openLink(link)
    End Sub
End Class
