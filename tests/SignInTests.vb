Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>A. Access and session, through frmLogin and frmMain as the user drives them.</summary>
Public Class SignInTests

    ''' <summary>
    ''' Fills frmLogin's boxes and clicks its button as a user would, then returns the form so a
    ''' test can press the button again with the same entries.
    ''' </summary>
    Private Shared Function SignIn(d As Dialogs, user As String, pass As String) As frmLogin
        Dim login As New frmLogin()
        login.Show()
        login.txtUser.Text = user
        login.txtPass.Text = pass
        login.btnSignIn.PerformClick()
        Return login
    End Function

    <Fact>
    Public Sub A1_AdministratorSignsInAndReachesTheMainWindow()
        Using d As New Dialogs()
            SignIn(d, "admin", "QEadmin1")
            ' Success is judged by a frmMain among the open forms, since SignIn returns only the
            ' login form.
            Dim main As frmMain = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()
            Assert.NotNull(main)
            Assert.Equal("admin", MyUser(UserData.UserId))
            ' The signed-in name must also be readable back through readReg under QE_USER.
            Assert.Equal("admin", readReg("QE_USER", ""))
            main.Close()
            ' DoEvents pumps pending window messages so the close takes effect before Dialogs is
            ' disposed.
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub A1_WrongPasswordIsRefusedAndTheThirdTryCloses()
        Using d As New Dialogs()
            Dim login = SignIn(d, "admin", "wrong")
            Assert.Equal("Please Enter Valid User Name & Password", d.Messages(0))
            Assert.True(login.Visible)
            ' Two more clicks with the same wrong password make three failures in all, after which
            ' the login form hides and no main window opens.
            login.btnSignIn.PerformClick()
            login.btnSignIn.PerformClick()
            Assert.Contains("Three failed attempts! The program will now close", d.Messages)
            Assert.False(login.Visible)
            Assert.Empty(Application.OpenForms.OfType(Of frmMain)())
        End Using
    End Sub

End Class
