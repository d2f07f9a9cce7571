Imports System.Reflection
Imports QE_Creator.mGlobal
Imports QE_Creator.mDataSQL

''' <summary>A. Access and session: passwords, security questions, connections, the main window, release notes
''' and the help centre, driven through the program's forms.</summary>
Public Class AccessTests

    ''' <summary>Makes a user as frmSystem_Users does (dbAddUser gives a generated password, then the access flags);
    ''' returns user name, password and e-mail.</summary>
    Private Shared Function NewUser(role As UserRole, Optional reports As String = "0", Optional name As String = Nothing) As String()
        ' A given name is used as is, as SignInProgrammer does for devlead. Otherwise the id comes
        ' from Unique with prefix t. The mail is built from the id, so A3 can find the user again
        ' by u(2).
        Dim id As String = If(name, Unique("t"))
        Dim mail As String = id & "@mail.example"
        ' The last argument is empty for roles that RoleIsInhouse accepts and 1001 for all other
        ' roles. dbAddUser's return value is kept as the password that the tests sign in with.
        Dim pass As String = dbAddUser(id, "Test " & id, role, "01", mail, If(RoleIsInhouse(Role_toString(role)), "", "1001"))
        ' Seventeen flags follow the id and all are "0" except the tenth, which takes reports. A6
        ' passes "1" there for its CSR and then expects mnuReports to be available.
        dbSetControlledAccess(id, "0", "0", "0", "0", "0", "0", "0", "0", "0", reports, "0", "0", "0", "0", "0", "0", "0")
        ' Callers index the result as u(0) for the user name, u(1) for the password and u(2) for
        ' the mail.
        Return {id, pass, mail}
    End Function

    ''' <summary>Raises a control event that has no PerformClick (label clicks, double-clicks, mouse-downs).</summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' GetMethod looks for a non-public instance method whose single parameter is exactly the
        ' argument's runtime type. For example, a MouseEventArgs finds
        ' OnMouseDown(MouseEventArgs). If no such method exists, GetMethod gives Nothing and the
        ' Invoke call throws.
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Runs act with Dialogs of its own: a handler in OnForm runs inside the outer Dialogs' timer tick, which
    ''' doesn't tick again until it returns, so message boxes raised there need another one. Returns their texts.</summary>
    Private Shared Function Answered(act As Action) As List(Of String)
        Using inner As New Dialogs()
            act()
            ' The list is read before the Using block disposes inner, so the caller still gets
            ' every message raised while act ran.
            Return inner.Messages
        End Using
    End Function

    Private Shared Function ShowLogin() As frmLogin
        Dim login As New frmLogin()
        login.Show()
        ' Show queues messages such as the Shown event. DoEvents handles them before the test
        ' writes into the boxes.
        Application.DoEvents()
        Return login
    End Function

    Private Shared Function OpenMain() As frmMain
        ' OpenMain returns Nothing if WaitFor gives up before a main window appears, which is why
        ' A2 asserts NotNull on the result.
        Dialogs.WaitFor(Function() Application.OpenForms.OfType(Of frmMain)().Any())
        Return Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()
    End Function

    Private Shared Sub CloseMain(main As frmMain)
        main.Close()
        ' DoEvents lets the closing handlers run before the next step looks at the open forms or
        ' at the user's session.
        Application.DoEvents()
    End Sub

    Private Shared Sub AnswerQuestions(f As Form)
        Dim s = DirectCast(f, frmSecurity)
        ' These indexes and answers are what A4 later expects to find stored: "3", "Casablanca",
        ' "5" and "Tampa".
        s.cmbQ1.SelectedIndex = 3 : s.txtQ1.Text = "Casablanca"
        s.cmbQ2.SelectedIndex = 5 : s.txtQ2.Text = "Tampa"
        s.btnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub A1_DisabledRoleIsRefusedAndRememberMeIsKept()
        Dim u = NewUser(UserRole.Disabled)
        Using d As New Dialogs()
            Dim login = ShowLogin()
            login.txtUser.Text = u(0) : login.txtPass.Text = u(1)
            login.btnSignIn.PerformClick()
            ' The disabled role is refused at sign-in with this message, and the next assert
            ' checks that no main window opened.
            Assert.Contains("This user's credentials have been disabled!", d.Messages)
            Assert.Empty(Application.OpenForms.OfType(Of frmMain)())
            login.Close()

            ' The administrator signs in with both boxes checked; a new login window offers both again.
            login = ShowLogin()
            login.txtUser.Text = AdminUser : login.txtPass.Text = AdminPassword
            login.ckRemember1.Checked = True : login.ckRemember2.Checked = True
            login.btnSignIn.PerformClick()
            ' Closing the main window leaves only login windows, so the next login window shows
            ' what was remembered from this sign-in.
            CloseMain(OpenMain())
            login = ShowLogin()
            Assert.Equal(AdminUser, login.txtUser.Text)
            Assert.Equal(AdminPassword, login.txtPass.Text)
            login.Close()
        End Using
    End Sub

    <Fact>
    Public Sub A2_VoluntaryPasswordChangeChecksTheEntries()
        Dim u = NewUser(UserRole.CSR)
        Dim newPass As String = Unique("P")
        Dim msgs As New List(Of String)
        Using d As New Dialogs()
            d.OnForm(GetType(frmChangePassword)) =
                Sub(f)
                    Dim c = DirectCast(f, frmChangePassword)
                    ' The form opens for the user typed into the login box; the password box was
                    ' left empty.
                    Assert.Equal(u(0), c.lblUser.Text)
                    msgs.AddRange(Answered(
                        Sub()
                            ' The steps below produce the five messages asserted after the click,
                            ' in order. The first step gives a wrong current password with
                            ' matching new entries.
                            c.txtOld.Text = "wrong" : c.txtNew1.Text = newPass : c.txtNew2.Text = newPass
                            c.btnSave.PerformClick()
                            ' The old password is now right but the new entries differ, which
                            ' gives the mismatch message.
                            c.txtOld.Text = u(1) : c.txtNew2.Text = "other"
                            c.btnSave.PerformClick()
                            ' New1 is empty while New2 still holds other, and the expected message
                            ' is "Enter a New Password" rather than the mismatch one.
                            c.txtNew1.Text = "" : c.btnSave.PerformClick()
                            ' Reusing the current password as the new one is refused, and only the
                            ' last step saves.
                            c.txtNew1.Text = u(1) : c.txtNew2.Text = u(1) : c.btnSave.PerformClick()
                            c.txtNew1.Text = newPass : c.txtNew2.Text = newPass
                            c.btnSave.PerformClick()
                        End Sub))
                End Sub
            Dim login = ShowLogin()
            login.txtUser.Text = u(0)
            ' Clicking this with only the user name filled in brings up frmChangePassword, which
            ' the OnForm handler above answers.
            login.btnChangePass.PerformClick()
            Assert.Equal({"Invalid Current Password", "New Passwords do not match", "Enter a New Password",
                          "New Password must differ from the Current Password", "Password Changed"}, msgs.ToArray())
            Assert.Equal("", login.txtPass.Text)
            login.Close()
        End Using
        Assert.Equal(u(0), dbValidLogin(u(0), newPass)(UserData.UserId))
        ' A failed login gives an array whose first field is empty, so this assert shows the old
        ' password no longer works.
        Assert.True(dbValidLogin(u(0), u(1))(0) = "")
    End Sub

    <Fact>
    Public Sub A2_SystemGeneratedPasswordMustBeChangedAtSignIn()
        Dim u = NewUser(UserRole.CSR)
        Dim newPass As String = Unique("P")
        Using d As New Dialogs()
            d.OnForm(GetType(frmChangePassword)) =
                Sub(f)
                    Dim c = DirectCast(f, frmChangePassword)
                    c.txtOld.Text = u(1) : c.txtNew1.Text = newPass : c.txtNew2.Text = newPass
                    ' AddressOf turns the button's PerformClick into the Action that Answered
                    ' runs. Its messages go into the outer list so the asserts below can see them.
                    d.Messages.AddRange(Answered(AddressOf c.btnSave.PerformClick))
                End Sub
            ' If the sign-in also brings up frmSecurity for this user, AnswerQuestions fills it in
            ' and saves it.
            d.OnForm(GetType(frmSecurity)) = AddressOf AnswerQuestions
            Dim login = ShowLogin()
            login.txtUser.Text = u(0) : login.txtPass.Text = u(1)
            login.btnSignIn.PerformClick()
            Dim main = OpenMain()
            Assert.NotNull(main)
            Assert.Contains("Please change the system generated password", d.Messages)
            Assert.Contains("Password Changed", d.Messages)
            Assert.Equal(u(0), dbValidLogin(u(0), newPass)(UserData.UserId))
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub A3_ForgottenPasswordAndUserIdThroughTheSecurityQuestions()
        Dim u = NewUser(UserRole.CSR)
        ' This sets question 2 with answer Sam as the first question and question 4 with answer
        ' The Band as the second.
        dbUpdateSecurityQuestion(u(0), 2, "Sam", 4, "The Band")
        Dim newPass As String = ""
        Using d As New Dialogs()
            d.OnForm(GetType(frmLostPassword)) =
                Sub(f)
                    Dim l = DirectCast(f, frmLostPassword)
                    Assert.Equal("Forgot Password", l.Text)
                    d.Messages.AddRange(Answered(
                        Sub()
                            ' The unknown id gives "Invalid User Name", and then the real id shows
                            ' the first question's text.
                            l.txtID.Text = "nobody" & u(0) : l.valid1.PerformClick()
                            l.txtID.Text = u(0) : l.valid1.PerformClick()
                            Assert.Equal(Q1_ToString(2), l.lblQ.Text)
                            l.txtQ.Text = "Max" : l.valid2.PerformClick()
                            ' "Max" gives "Wrong Answer", while the lower-case "sam" is accepted
                            ' against the stored "Sam".
                            l.txtQ.Text = "sam" : l.valid2.PerformClick()
                        End Sub))
                    ' The new password is read from the result box before OK closes the form.
                    newPass = l.txtResult.Text
                    l.btnOK.PerformClick()
                End Sub
            Dim login = ShowLogin()
            ' Labels have no PerformClick, so the click goes through Raise.
            Raise(login.lblForgot1, "OnClick", EventArgs.Empty)
            ' Only the two failures produce messages; the accepted steps add none.
            Assert.Equal({"Invalid User Name", "Wrong Answer"}, d.Messages.ToArray())
            Assert.Equal(u(0), dbValidLogin(u(0), newPass)(UserData.UserId))

            ' The new password clears the questions, so they are set again before the user ID is asked for.
            dbUpdateSecurityQuestion(u(0), 2, "Sam", 4, "The Band")
            Dim userId As String = "", question As String = ""
            d.OnForm(GetType(frmLostPassword)) =
                Sub(f)
                    Dim l = DirectCast(f, frmLostPassword)
                    Assert.Equal("Forgot User Name", l.Text)
                    d.Messages.AddRange(Answered(
                        Sub()
                            ' The unknown mail fails, and the same mail in upper case is then
                            ' found.
                            l.txtID.Text = "x" & u(2) : l.valid1.PerformClick()
                            l.txtID.Text = u(2).ToUpper : l.valid1.PerformClick()
                            question = l.lblQ.Text
                            l.txtQ.Text = "the band" : l.valid2.PerformClick()
                        End Sub))
                    userId = l.txtResult.Text
                    l.btnOK.PerformClick()
                End Sub
            Raise(login.lblForgot2, "OnClick", EventArgs.Empty)
            ' d.Messages has kept collecting since the first lookup, so it holds the earlier two
            ' messages plus the unknown-mail one.
            Assert.Equal({"Invalid User Name", "Wrong Answer", "Email address not on record"}, d.Messages.ToArray())
            Assert.Equal(Q2_ToString(4), question)
            Assert.Equal(u(0), userId)
            login.Close()
        End Using
    End Sub

    <Fact>
    Public Sub A3_EmailOfSeveralUsersGetsNoQuestion()
        Dim mail As String = Unique("m") & "@mail.example"
        ' Two users share one mail address, and both get questions, so only the shared mail can
        ' block the lookup.
        For Each id In {Unique("t"), Unique("t")}
            dbAddUser(id, "Test " & id, UserRole.CSR, "01", mail, "")
            dbUpdateSecurityQuestion(id, 2, "Sam", 4, "The Band")
        Next
        ' asked starts as True, so the False assert below can only pass if valid2 ended up
        ' disabled.
        Dim asked As Boolean = True
        Using d As New Dialogs()
            d.OnForm(GetType(frmLostPassword)) =
                Sub(f)
                    Dim l = DirectCast(f, frmLostPassword)
                    d.Messages.AddRange(Answered(
                        Sub()
                            l.txtID.Text = mail : l.valid1.PerformClick()
                        End Sub))
                    asked = l.valid2.Enabled
                End Sub
            Dim login = ShowLogin()
            Raise(login.lblForgot2, "OnClick", EventArgs.Empty)
            Assert.Equal({"Multiple users have this email address. This feature cannot be used"}, d.Messages.ToArray())
            Assert.False(asked)
            login.Close()
        End Using
    End Sub

    <Fact>
    Public Sub A4_UserWithoutQuestionsSetsThemAtSignIn()
        Dim u = NewUser(UserRole.CSR)
        ' The user is signed in through dbLogin directly rather than through frmLogin. Showing
        ' frmMain next is then what brings up frmSecurity, because the user has no questions.
        MyUser = dbValidLogin(u(0), u(1))
        dbLogin()
        Using d As New Dialogs()
            d.OnForm(GetType(frmSecurity)) =
                Sub(f)
                    Dim s = DirectCast(f, frmSecurity)
                    Assert.Equal("Test " & u(0), s.lblUser.Text)
                    d.Messages.AddRange(Answered(
                        Sub()
                            ' Each of these four saves leaves one field out and yields one of the
                            ' four messages in the expected order.
                            s.btnSave.PerformClick()
                            s.cmbQ1.SelectedIndex = 3 : s.btnSave.PerformClick()
                            s.txtQ1.Text = "Casablanca" : s.btnSave.PerformClick()
                            s.cmbQ2.SelectedIndex = 5 : s.btnSave.PerformClick()
                        End Sub))
                    ' This final save has every field filled. It runs outside Answered because it
                    ' is expected to raise no message.
                    s.txtQ2.Text = "Tampa" : s.btnSave.PerformClick()
                End Sub
            Global.QE_Creator.My.MyProject.Forms.frmMain.Show()
            Dim main = OpenMain()
            ' The handler runs on the outer Dialogs' timer tick, not in this call, so the test
            ' waits for all four messages and for the security form to close.
            Dialogs.WaitFor(Function() d.Messages.Count >= 4 AndAlso Not Application.OpenForms.OfType(Of frmSecurity)().Any())
            Assert.Equal({"Select Question #1", "Answer Question #1", "Select Question #2", "Answer Question #2"}, d.Messages.ToArray())
            CloseMain(main)
        End Using
        Dim row = dbValidUserID(u(0))
        ' The combo indexes are stored and read back as strings, next to the answer texts.
        Assert.Equal({"3", "Casablanca", "5", "Tampa"}, {row(UserData.Q1_id), row(UserData.Q1_val), row(UserData.Q2_id), row(UserData.Q2_val)})
    End Sub

    <Fact>
    Public Sub A5_BothConnectionsAreTestedAndUpdateDoesNothingWhenNotDeployed()
        Using d As New Dialogs()
            Dim login = ShowLogin()
            ' For each of the two databases, the test expects three success messages and nothing
            ' else, six in all.
            login.btnTestCon.PerformClick()
            For Each db In {"Production", "Development"}
                Assert.Contains(db & ", Ping request successful", d.Messages)
                Assert.Contains(db & ", Port communication successful", d.Messages)
                Assert.Contains(db & ", DB Connection established", d.Messages)
            Next
            Assert.Equal(6, d.Messages.Count)
            Assert.Equal("Non-Deploy", login.ssVersion.Text)
            login.btnUpdate.PerformClick()
            ' When the version box shows Non-Deploy, the update button leaves the login window
            ' open and adds no message.
            Assert.True(login.Visible)
            Assert.Equal(6, d.Messages.Count)
            login.Close()
        End Using
    End Sub

    <Fact>
    Public Sub A6_EveryMenuEntryOpensItsForm()
        ' Entry -> the form it opens; askSerial entries get an unknown serial and say so.
        Dim expected As New Dictionary(Of String, String) From {
            {"mnuPacific", "frmPacific"}, {"mnuHeavy", "frmHeavy"}, {"mnuAtlantic", "frmAtlantic"}, {"mnuHybrid", "frmHybrid"},
            {"mnuCaribbean", "frmCaribbean"}, {"mnuCarHybrid", "frmCarHybrid"}, {"mnuGulf", "frmGulf"}, {"mnuNiagara", "frmNiagara"},
            {"mnuEuroGlide", "frmEuroGlide"}, {"mnuEuroBypass", "frmEuroBypass"}, {"mnuDirectGlass", "frmDirectGlassItem"},
            {"mnuGlassItem", "frmGlassItem"}, {"mnuCrossRef", "frmDirectCrossRef"},
            {"mnuSearch", "frmSearch"}, {"mnuMultiOrder", "Form"}, {"mnuStatusChange", "Form"}, {"mnuPOD", "Form"},
            {"mnuProjects", "frmProjectMain"}, {"mnuLogistics", "frmLogisticsDB"}, {"mnuRipped", "frmRipped"},
            {"mnuPrintLogL", "frmMyPrintLog"}, {"mnuPrintLogT", "frmMyPrintLog"}, {"mnuCutSummary", "frmCutSummary"},
            {"mnuWIP", "frmWIP_Main"}, {"mnuStockWIP", "frmStockWIP"}, {"mnuBELRATO", "frmBELRATO_Main"},
            {"mnuBucketBuild", "frmBucketBuild"}, {"mnuBucketPieces", "frmBucketPieces"}, {"mnuBucketTempering", "frmBucketTempering"},
            {"mnuReportsPlus", "frmReportsPlus"}, {"mnuRptUsers", "frmReport"}, {"mnuRptCustomers", "frmReport"},
            {"mnuRptMultipliers", "frmReport"}, {"mnuRptParts", "frmReport"}, {"mnuRptGrid", "frmReport"},
            {"mnuUsers", "frmSystem_Users"}, {"mnuContracts", "frmContracts"}, {"mnuCustPrice", "frmCustomer"},
            {"mnuParts", "frmPartsMaintenance"}, {"mnuDirectSettings", "frmDirectSettings"}, {"mnuDirectDefaults", "frmCustomer"},
            {"mnuHelpSearch", "frmHelpSearch"}, {"mnuNotes", "frmProgramNotes"}, {"mnuSecurity", "frmSecurity"}}
        ' All sixteen of these report entries are expected to open frmDateSelect.
        For Each r In {"Config", "CustConfig", "Quotes", "Orders", "Ship", "QuoteToOrder", "SubmitToOrder", "ETA", "PriceVar", "Norrevo", "3rd",
                       "Projects", "PrintLog", "ErrorLog", "TransLog", "ScanLog"}
            expected.Add("mnuRpt" & r, "frmDateSelect")
        Next
        Session.SignInAdmin()
        ' A customer of the administrator's branch, for the configurators' customer pick.
        Dim cust(21) As String
        ' Every one of the 22 fields starts as "0", and some are then emptied or filled below.
        For i = 0 To 21 : cust(i) = "0" : Next
        ' The id is random in 8000000 to 8999998, because Next excludes its upper bound. The
        ' fourth field takes MyUser's location.
        cust(0) = CStr(New Random().Next(8000000, 8999999)) : cust(1) = Unique("Cust") : cust(2) = "Test Co" : cust(3) = MyUser(UserData.Location)
        cust(4) = "MTWRF" : cust(6) = "" : cust(7) = "" : cust(13) = "" : cust(15) = "" : cust(17) = "" : cust(18) = ""
        dbInsertCustomer(cust)
        Using d As New Dialogs()
            Dim main As frmMain = Global.QE_Creator.My.MyProject.Forms.frmMain
            main.Show()
            Application.DoEvents()
            ' Closes the newest window once it has been up a moment (so that what it opens over itself goes first);
            ' an input box gets an unknown serial. Dialogs answers what closing them asks.
            Dim baseline As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
            Dim opened As New List(Of String), seen As New Dictionary(Of Form, Date), done As New HashSet(Of Form)
            ' Only visible new windows count, and windows whose type is named MessageBoxForm are
            ' left for Dialogs.
            Dim newForms = Function() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso Not baseline.Contains(f) AndAlso f.GetType().Name <> "MessageBoxForm").ToList()
            ' This timer ticks on the UI thread whenever the test pumps messages, such as during
            ' PerformClick's dialogs or WaitFor.
            Using closer As New Timer With {.Interval = 100}
                AddHandler closer.Tick,
                    Sub()
                        Dim top = newForms().LastOrDefault()
                        If top Is Nothing OrElse done.Contains(top) Then Return
                        ' On first sighting the window's time is only recorded; it is handled on a
                        ' later tick. With ticks every 100 ms, a window seen at 0 ms is acted on
                        ' at the first tick that is 400 ms or more later.
                        If Not seen.ContainsKey(top) Then seen(top) = Now : Return
                        If (Now - seen(top)).TotalMilliseconds < 400 Then Return
                        done.Add(top)
                        opened.Add(top.GetType().Name)
                        ' A customer list that has entries is confirmed with OK so that the window
                        ' waiting for a customer pick goes on.
                        If TypeOf top Is frmCustomer AndAlso DirectCast(top, frmCustomer).LV1.Items.Count > 0 Then
                            DirectCast(top, frmCustomer).btnOK.PerformClick()
                        ElseIf top.GetType() Is GetType(Form) Then
                            top.Controls.OfType(Of TextBox)().First().Text = "999999"
                            top.AcceptButton.PerformClick()
                        Else
                            top.Close()
                        End If
                    End Sub
                closer.Start()
                Dim failed As New List(Of String)
                ' Only the items one level under each top menu are clicked; deeper submenus are
                ' not walked.
                For Each item In main.MenuStrip.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)())
                    ' Clicking sign-out ends the session, as the next test shows, so it is skipped
                    ' along with the summary.
                    If item Is main.mnuSummary OrElse item Is main.mnuSignOut Then Continue For
                    ' An entry missing from expected is reported as a failure, so any new menu
                    ' entry needs a mapping here.
                    If Not expected.ContainsKey(item.Name) Then failed.Add(item.Name & " not tried") : Continue For
                    opened.Clear()
                    Try
                        ' An exception from one entry is recorded and the walk goes on to the
                        ' rest.
                        item.PerformClick()
                    Catch ex As Exception
                        failed.Add(item.Name & ": " & ex.Message)
                    End Try
                    ' The test waits, with the limit 15, until no new window is left that the
                    ' closer hasn't handled.
                    Dialogs.WaitFor(Function() newForms().Count = 0 OrElse newForms().All(Function(f) done.Contains(f)), 15)
                    ' opened lists every window handled for this entry, so extra windows, such as
                    ' a customer pick, are allowed as long as the expected one is among them.
                    If Not opened.Contains(expected(item.Name)) Then failed.Add(item.Name & " opened " & String.Join(",", opened))
                Next
                Assert.Empty(failed)
            End Using
            Assert.Equal(3, d.Messages.Where(Function(m) m = "Configuration 999999 not found").Count)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub A6_EntriesFollowRoleAndFlagsAndClosingSignsOut()
        ' Only the CSR gets the reports flag "1", which matters for mnuReports below.
        Dim csr = NewUser(UserRole.CSR, reports:="1")
        Dim cust = NewUser(UserRole.CustomerList)
        For Each u In {csr, cust}
            ' Both users get questions first, unlike A4's user, who was asked for them when the
            ' main window opened.
            dbUpdateSecurityQuestion(u(0), 1, "a", 1, "b")
            MyUser = dbValidLogin(u(0), u(1))
            dbLogin()
            ' My.Forms makes a fresh default instance when the previous one has been disposed, so
            ' each user gets a fresh main window.
            Dim main As frmMain = Global.QE_Creator.My.MyProject.Forms.frmMain
            main.Show()
            Application.DoEvents()
            Dim inhouse As Boolean = u Is csr
            Assert.False(main.mnuAdmin.Available)
            Assert.False(main.mnuStatusChange.Available)
            Assert.False(main.mnuDirectGlass.Available)
            Assert.False(main.mnuLogistics.Available)
            Assert.Equal(inhouse, main.mnuReports.Available)
            Assert.Equal(inhouse, main.mnuProduction.Available)
            Assert.Equal(inhouse, main.mnuMultiOrder.Available)
            Assert.True(main.mnuPacific.Available)
            Assert.True(main.mnuSearch.Available)
            ' The session id is anything but "0" while signed in, and sign-out sets it back to
            ' "0".
            Assert.NotEqual("0", dbValidUserID(u(0))(UserData.SessionId))
            main.mnuSignOut.PerformClick()
            Application.DoEvents()
            Assert.Equal("0", dbValidUserID(u(0))(UserData.SessionId))
        Next
    End Sub

    <Fact>
    Public Sub A7_ReleaseNotesFollowAVersionChange()
        Using d As New Dialogs()
            Dim weekly As String = Nothing, full As String = Nothing
            d.OnForm(GetType(frmProgramNotes)) =
                Sub(f)
                    Dim n = DirectCast(f, frmProgramNotes)
                    ' The notes window opens on the weekly notes, and switching to full notes
                    ' replaces the text.
                    Assert.True(n.WeeklyNotes.Checked)
                    weekly = n.txtNotes.Text
                    n.FullNotes.Checked = True
                    full = n.txtNotes.Text
                    n.Close()
                End Sub
            Dim login = ShowLogin()
            ' A deployed build shows its version here; it differs from the one the user last signed in with.
            login.ssVersion.Text = "99.0.0.1"
            login.txtUser.Text = AdminUser : login.txtPass.Text = AdminPassword
            login.btnSignIn.PerformClick()
            Dim main = OpenMain()
            ' The handler runs on the Dialogs timer, so the test waits until it has read both
            ' texts.
            Dialogs.WaitFor(Function() full IsNot Nothing)
            ' The box shows the resource text with each tab replaced by six spaces.
            Assert.Equal(Global.QE_Creator.My.Resources.WeeklyUpdateNotes.Replace(vbTab, StrDup(6, " ")), weekly)
            Assert.Equal(Global.QE_Creator.My.Resources.ProgramNotes.Replace(vbTab, StrDup(6, " ")), full)
            CloseMain(main)
        End Using
    End Sub

    <Fact>
    Public Sub A8_HelpDocumentIsAddedFoundChangedAndDeleted()
        SignInProgrammer()
        Dim title As String = Unique("Guide ")
        Using d As New Dialogs()
            ' OK is the reply to every message box, including the delete confirmation at the end
            ' of this test.
            d.Reply = DialogResult.OK
            Dim h As New frmHelpSearch()
            h.Show()
            Application.DoEvents()
            h.btnAdd.PerformClick()
            h.btnSave.PerformClick()
            Assert.Equal("Title cannot be empty", d.Messages.Last())
            h.txtTitle.Text = title
            h.txtName.Text = "guide"
            h.btnSave.PerformClick()
            ' A name without an extension is refused, so the next name adds .pdf.
            Assert.Equal("File type required", d.Messages.Last())
            h.txtName.Text = title.Replace(" ", "") & ".pdf"
            h.txtDesc.Text = "How to measure an opening"
            h.cmbSetCategory.SelectedIndex = 2
            h.ckPacific.Checked = True
            h.btnSave.PerformClick()
            Dim row = dbgetHelpFile(title)
            ' With category index 2 and the Pacific box checked, the stored row is expected to
            ' read Documents and Pacific in fields 1 and 5.
            Assert.Equal({"Documents", title.Replace(" ", "") & ".pdf", "How to measure an opening", "Pacific"}, {row(1), row(2), row(4), row(5)})

            ' Searching on the title's second word narrows the list to this one document. WaitFor
            ' is needed because the list doesn't fill at once.
            h.txtSearch.Text = title.Split(" "c)(1)
            Dialogs.WaitFor(Function() h.LV1.Items.Count = 1 AndAlso h.LV1.Items(0).Text = title)
            Assert.Equal(title, h.LV1.Items(0).Text)

            ' The right-click lands a few pixels inside the first item's bounds, so the mouse-down
            ' handler finds that item.
            Dim rightClick = Sub() Raise(h.LV1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, h.LV1.Items(0).Bounds.X + 5, h.LV1.Items(0).Bounds.Y + 3, 0))
            rightClick()
            h.mnuEditItem.PerformClick()
            ' The popup is closed by hand because the menu item's click leaves it open.
            h.popup.Close()
            Assert.Equal(title, h.txtTitle.Text)
            h.txtDesc.Text = "How to measure a shower opening"
            h.btnSave.PerformClick()
            Assert.Equal("How to measure a shower opening", dbgetHelpFile(title)(4))

            ' The search is typed again after the edit and waited on before the second
            ' right-click.
            h.txtSearch.Text = title.Split(" "c)(1)
            Dialogs.WaitFor(Function() h.LV1.Items.Count = 1)
            rightClick()
            h.MnuDeleteLink.PerformClick()
            h.popup.Close()
            Assert.StartsWith("This will Delete the link", d.Messages.Last())
            ' After the delete, the lookup gives an empty first field.
            Assert.True(dbgetHelpFile(title)(0) = "")
            h.Close()
        End Using
    End Sub

    <Fact>
    Public Sub A8_VideoPageAndWatchReport()
        SignInProgrammer()
        Dim title As String = Unique("Intro ")
        Using d As New Dialogs()
            Dim h As New frmHelpSearch()
            h.Show()
            Application.DoEvents()
            h.btnAdd.PerformClick()
            h.ckVideo.Checked = True
            h.txtTitle.Text = title
            h.txtName.Text = title.Replace(" ", "") & ".mp4"
            h.txtDesc.Text = "First steps"
            h.cmbSetCategory.SelectedIndex = 0
            h.btnSave.PerformClick()
            ' A document saved with the video box checked is stored with Video as its type.
            Assert.Equal("Video", dbgetHelpFile(title)(1))

            h.tabControl.SelectedIndex = 1
            h.cmbVideoCategories.Text = "Getting Started"
            Dim item = h.LV2.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = title)
            item.Selected = True
            Raise(h.LV2, "OnDoubleClick", EventArgs.Empty)
            Assert.EndsWith(title.Replace(" ", "") & ".mp4", h.VideoPlayer.URL)
            Assert.Equal(title, h.lblVideoTitle.Text)
            ' The stand-in player plays nothing, so the view it would log at the end of the video is logged as it does.
            logScan(600, "Help Video Watched", "Getting Started | " & title & " - 100% Watched")

            h.tabControl.SelectedIndex = 0
            Raise(h.lblShowReport, "OnClick", EventArgs.Empty)
            Assert.True(h.pnlReport.Visible)
            h.cmbReportCategory.Text = "Getting Started"
            ' The report windows already open are noted, so the one opened by the double-click can
            ' be picked out with Single.
            Dim before = Application.OpenForms.OfType(Of frmReport)().ToList()
            Raise(h.lblTotalViews, "OnDoubleClick", EventArgs.Empty)
            Dim rpt = Application.OpenForms.OfType(Of frmReport)().Except(before).Single()
            Dim rows As String(,) = rpt.rptData
            Dim r As Integer = Enumerable.Range(0, rows.GetLength(0)).Single(Function(i) rows(i, 0) = "Getting Started | " & title)
            Assert.Equal({"0", "1", "0", "1"}, {rows(r, 1), rows(r, 2), rows(r, 3), rows(r, 4)})
            rpt.Close()
            h.Close()
        End Using
    End Sub

    <Fact>
    Public Sub A8_AprilFoolsShowsTheVideoAndLogsItsClose()
        Session.SignInAdmin()
        Using d As New Dialogs()
            Dim a As New frmAprilFools()
            a.Show()
            ' The test waits, with the limit 8, until the OK button shows.
            Dialogs.WaitFor(Function() a.btnOK.Visible, 8)
            Assert.EndsWith("April_Fools_Goat.mp4", a.vp.URL)
            a.btnOK.PerformClick()
            Assert.False(a.Visible)
        End Using
        ' Today's date is passed as both ends of the range, in MM/dd/yyyy form.
        Dim day As String = Today.ToString("MM/dd/yyyy")
        Dim log = dbScanLog(day, day)
        ' Columns 0, 1, 3 and 4 of each log row are joined with bars. One row must read 10, the
        ' user's full name, GoatScream and Gotcha; column 2 is not compared.
        Assert.Contains(Enumerable.Range(0, log.GetLength(0)).Select(Function(i) log(i, 0) & "|" & log(i, 1) & "|" & log(i, 3) & "|" & log(i, 4)),
                        Function(r) r = "10|" & MyUser(UserData.FullName) & "|GoatScream|Gotcha")
    End Sub

    ''' <summary>Help maintenance is offered to the programmers' accounts only; one is made once.</summary>
    Private Shared Sub SignInProgrammer()
        Session.SignInAdmin()
        Dim pass As String
        ' An existing devlead account's password can't be known from here, so it is reset to a
        ' fresh random one before signing in.
        If dbNameUsed("devlead") Then
            pass = RandomPassword()
            dbUpdateUserPasshash("devlead", pass)
        Else
            pass = NewUser(UserRole.Admin, name:="devlead")(1)
        End If
        ' The programmer's session replaces the administrator's that SignInAdmin opened.
        MyUser = dbValidLogin("devlead", pass)
        dbLogin()
    End Sub

End Class
