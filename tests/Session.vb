Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>Signs in as the seeded administrator the way frmLogin does (dbValidLogin, then dbLogin), for tests of
''' what comes after sign-in.</summary>
Public Module Session
    Public Const AdminUser As String = "admin"
    Public Const AdminPassword As String = "QEadmin1"
    Private Const NsUrlSetting As String = "QE_Creator_com_netsuite_webservices_NetSuiteService"

    ''' <summary>What the program has before sign-in and the runner doesn't give: the PDF font resolver of its Startup,
    ''' and the NetSuite address of its config file (Mono's settings provider reads the entry program's config, here
    ''' the runner's).</summary>
    Sub New()
        If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfFontResolver()
        Dim config As New Xml.XmlDocument()
        config.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        QE_Creator.My.MySettings.Default(NsUrlSetting) = config.SelectSingleNode("//setting[@name='" & NsUrlSetting & "']/value").InnerText
    End Sub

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
