Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>Signs in as the seeded administrator the way frmLogin does (dbValidLogin, then dbLogin), for tests of
''' what comes after sign-in.</summary>
Public Module Session
    Public Const AdminUser As String = "admin"
    Public Const AdminPassword As String = "QEadmin1"

    Public Sub SignInAdmin()
        MyUser = dbValidLogin(AdminUser, AdminPassword)
        Assert.Equal(AdminUser, MyUser(UserData.UserId))
        dbLogin()
    End Sub

    ''' <summary>A name no earlier run has used, for rows a test makes.</summary>
    Public Function Unique(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function
End Module
