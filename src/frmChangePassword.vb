''' <summary>
''' Lets the user named by userID, shown in lblUser on load, replace their password. Save first
''' re-checks the current password with dbValidLogin, then requires a non-empty new password typed
''' the same twice and different from the current one. Each failed check shows a message, focuses
''' the box at fault and keeps the form open. Only after every check passes is the second field of
''' the login row passed to dbUpdateUserPasshash with the new password.
''' </summary>
Public Class frmChangePassword
    Public userID As String = ""

    Private Sub frmChangePassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUser.Text = userID
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The current password must sign in, so a name typed on the login screen is not enough.
        Dim thisUser() As String = dbValidLogin(userID, txtOld.Text)
        If thisUser.Length = 0 OrElse thisUser(0) = "" Then MsgBox("Invalid Current Password", MsgBoxStyle.Exclamation) : txtOld.Focus() : Exit Sub
        If txtNew1.Text = "" Then MsgBox("Enter a New Password", MsgBoxStyle.Exclamation) : txtNew1.Focus() : Exit Sub
        If txtNew1.Text <> txtNew2.Text Then MsgBox("New Passwords do not match", MsgBoxStyle.Exclamation) : txtNew2.Focus() : Exit Sub
        If txtNew1.Text = txtOld.Text Then MsgBox("New Password must differ from the Current Password", MsgBoxStyle.Exclamation) : txtNew1.Focus() : Exit Sub
        dbUpdateUserPasshash(thisUser(1), txtNew1.Text)
        MsgBox("Password Changed", MsgBoxStyle.Information)
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
