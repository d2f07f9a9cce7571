' A login form that fills in remembered credentials from the registry, checks them against the
' database and opens the main form on success. Load sets the version label first. Shown then fills
' the fields, and the stored password is unprotected with the current-user data protection scope.
' Sign-in fills the shared MyUser array through dbValidLogin, checks the role and saves the
' remember choices. It forces a password change when MyUser(10) is empty and flags a version
' mismatch. Only then does it call dbLogin and hand control to frmMain.
Imports System.Deployment.Application
Imports System.Security.Cryptography
Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

Public Class frmLogin
    ''' <summary>
    ''' Counts every sign-in click for the form's lifetime and is never reset, so the third failed
    ''' attempt closes the form.
    ''' </summary>
    Private trys As Integer

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, wrapping at the end, and the
            ' suppressed key never reaches the focused control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    'Select all text when textbox is double-clicked
    Private Sub txt_MouseClick(sender As Object, e As EventArgs) Handles txtUser.DoubleClick, txtPass.DoubleClick
        ' Late-bound call on the Object sender, so it works for either textbox.
        sender.SelectAll()
    End Sub

    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Any exception leaves the remaining fields at their designer defaults without a message.
        Try
            txtUser.Text = readReg("QE_USER", "")
            txtPass.Text = unprotectPass(readReg("QE_PASS", ""))
            ' Anything other than the literal "False", including the empty value on first run,
            ' checks the box, so remembering defaults to on.
            ckRemember1.Checked = IIf(readReg("QE_REMEMBER1", "") = "False", False, True)
            ckRemember2.Checked = IIf(readReg("QE_REMEMBER2", "") = "False", False, True)
            If Programmer(txtUser.Text) = True Then
                ' Restored only for users Programmer accepts, and checking it here also fires
                ' CheckedChanged, which sets Dev.
                ckServer.Checked = IIf(readReg("QE_SERVER", "") = "True", True, False)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SignIn_Click(sender As Object, e As EventArgs) Handles btnSignIn.Click
        trys += 1
        Dim IsValid As Boolean
        Try
            MyUser = dbValidLogin(txtUser.Text, txtPass.Text)
            ' A login counts as valid only when the first element comes back non-empty.
            IsValid = (MyUser(0) <> "")
        Catch ex As Exception
            ' Any exception, not just a network one, ends the login form.
            MsgBox("We are experiencing communication issues. Please try again later ", MsgBoxStyle.Exclamation, "Failed Login")
            Me.Close()
            Exit Sub
        End Try

        If IsValid Then
            If RoleIsDisabled() Then
                MsgBox("This user's credentials have been disabled!", MsgBoxStyle.Exclamation, "Failed Login")
                ' Returns without closing, so the user can try another account.
                Exit Sub
            End If
            If MyUser(9) <> 0 Then MsgBox("This user currently has a session open." & vbNewLine & "Their session will be teminated!", MsgBoxStyle.Critical, MyUser(10))
            ' Writing an empty string clears a previously remembered value when its box is
            ' unchecked.
            writeReg("QE_USER", IIf(ckRemember1.Checked, MyUser(1), ""))
            writeReg("QE_PASS", IIf(ckRemember2.Checked, protectPass(txtPass.Text), ""))
            writeReg("QE_REMEMBER1", ckRemember1.Checked)
            writeReg("QE_REMEMBER2", ckRemember2.Checked)
            writeReg("QE_SERVER", ckServer.Checked)

            ' Runs before dbLogin, and sign-in continues after the dialog closes even though
            ' changePassword blanks the password box.
            If MyUser(10) = "" Then
                MsgBox("Please change the system generated password")
                changePassword()
            End If
            ' Builds that are not network-deployed skip the version comparison with MyUser(16).
            If ssVersion.Text <> ("Non-Deploy") Then
                If ssVersion.Text <> (MyUser(16)) Then
                    frmMain.newVersion = True
                End If
            End If

            ' The main form is shown before this form closes.
            dbLogin()
            frmMain.Show()
            Me.Close()
        Else
            MsgBox("Please Enter Valid User Name & Password", MsgBoxStyle.Exclamation, "Failed Login")
            If trys >= 3 Then
                MsgBox("Three failed attempts! The program will now close", MsgBoxStyle.Exclamation, "Failed Login")
                Me.Close()
            End If
        End If
    End Sub

    Private Function protectPass(pass As String) As String
        If String.IsNullOrEmpty(pass) Then Return ""
        ' Passing no extra entropy means only this Windows user account can unprotect the value,
        ' and Base64 makes it storable as registry text.
        Dim data As Byte() = ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(pass), Nothing, DataProtectionScope.CurrentUser)
        Return Convert.ToBase64String(data)
    End Function

    Private Function unprotectPass(stored As String) As String
        If String.IsNullOrEmpty(stored) Then Return ""
        Try
            Dim data As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(stored), Nothing, DataProtectionScope.CurrentUser)
            Return System.Text.Encoding.UTF8.GetString(data)
        Catch ex As Exception
            'Value saved by an earlier version; it is stored protected at the next sign-in
            Return stored
        End Try
    End Function

    Private Sub eye_Click(sender As Object, e As EventArgs) Handles imgEye1.Click
        ' Toggles between masked and plain text.
        If txtPass.PasswordChar = "*" Then
            txtPass.PasswordChar = ""
        Else
            txtPass.PasswordChar = "*"
        End If
    End Sub

    Private Sub btnChangePass_Click(sender As Object, e As EventArgs) Handles btnChangePass.Click
        changePassword()
    End Sub

    Public Sub changePassword()
        ' With no user ID there is nothing to change, so no dialog opens.
        If txtUser.Text = "" Then Exit Sub
        frmChangePassword.userID = txtUser.Text
        frmChangePassword.ShowDialog()
        ' Disposing the default instance makes the next use create a fresh form with cleared
        ' state.
        frmChangePassword.Dispose()
        txtPass.Text = ""
        txtPass.Focus()
    End Sub

    Private Sub lost1_Click(sender As Object, e As EventArgs) Handles lblForgot1.Click
        ' The mode must be set before ShowDialog so the dialog opens in the right recovery mode.
        frmLostPassword.Lost = frmLostPassword.lostType.Password
        frmLostPassword.ShowDialog()
        frmLostPassword.Dispose()
    End Sub
    Private Sub lost2_Click(sender As Object, e As EventArgs) Handles lblForgot2.Click
        frmLostPassword.Lost = frmLostPassword.lostType.UserID
        frmLostPassword.ShowDialog()
        frmLostPassword.Dispose()
    End Sub

    ''' <summary>
    ''' Both fonts are created once and shared by both labels, so hovering does not create a new
    ''' font each time.
    ''' </summary>
    Private ReadOnly hoverFont As New System.Drawing.Font("Verdana", 9, FontStyle.Bold Or FontStyle.Underline)
    Private ReadOnly normalFont As New System.Drawing.Font("Verdana", 9, FontStyle.Regular)

    Private Sub lost_MouseHover(sender As Object, e As EventArgs) Handles lblForgot1.MouseEnter, lblForgot2.MouseEnter
        sender.Font = hoverFont
    End Sub
    Private Sub lost_MouseLeave(sender As Object, e As EventArgs) Handles lblForgot1.MouseLeave, lblForgot2.MouseLeave
        sender.Font = normalFont
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles ckServer.CheckedChanged
        Dev = ckServer.Checked
    End Sub

    Private Sub btnTestCon_Click(sender As Object, e As EventArgs) Handles btnTestCon.Click
        testCon("Production")
        testCon("Development")
    End Sub

    Private Sub btnForceUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If ApplicationDeployment.IsNetworkDeployed Then
            Dim ApplicationUpdater As ApplicationDeployment
            ApplicationUpdater = ApplicationDeployment.CurrentDeployment
            ' Restarting after the update starts the newly downloaded version.
            ApplicationUpdater.Update()
            Application.Restart()

        End If
    End Sub

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The label's form position is converted into PictureBox2 coordinates so it stays in place
        ' on screen once it becomes the picture's child.
        ssVersion.Location = PictureBox2.PointToClient(PointToScreen(ssVersion.Location))
        ssVersion.Parent = PictureBox2
        If ApplicationDeployment.IsNetworkDeployed Then
            ssVersion.Text = ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
        Else
            ssVersion.Text = "Non-Deploy"
        End If

    End Sub
End Class
