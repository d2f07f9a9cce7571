' Maintains user accounts from an admin form: it lists users, filters them, edits one user's
' details and access flags, and saves those changes to the database. It can also e-mail account
' details, a password and a badge. LoadUsers always rebuilds UserList from a fresh database read,
' then applies the search filter and the role filter in turn. Each filter narrows UserList and
' refills lvUser from it. Editing runs through fillForm, Validform and btnSave_Click. Whether
' txtUserID is enabled decides between add mode and update mode, and txtUserID.Tag carries the
' user number that badges need. Form-wide settings are read on Load and written back on Closing.
Imports QE_Creator.mDataSQL
Imports QE_Creator.mGlobal
Imports System.ComponentModel
Public Class frmSystem_Users
    ''' <summary>
    ''' Stays False until Shown, so the filter handlers that Load fires reload the list without
    ''' applying the search and role filters.
    ''' </summary>
    Dim frmLoaded As Boolean

    ''' <summary>
    ''' Subitem positions in lvUser. They follow the order LoadUsers adds columns, where number is
    ''' the item text itself.
    ''' </summary>
    Enum col
        number
        userId
        fullNm
        role
        loc
        email
        acct
        lastLog
    End Enum
    ''' <summary>
    ''' Two-dimensional result of dbUsers, one row per user. LoadUsers reads columns 0, 1 and 3 to
    ''' 8; column 2 is never shown.
    ''' </summary>
    Dim user(,) As String
    ''' <summary>
    ''' Items that pass the current filters. Each filter replaces this list, so the role filter
    ''' works on what the search filter left.
    ''' </summary>
    Dim UserList As New List(Of ListViewItem)
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab, and suppressing the key stops a default button or a beep from also
        ' reacting to it.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmAdmin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Dev Then Me.BackColor = DevColor

        ' Setting the index may raise the filter combo's change event, which reloads the list
        ' while frmLoaded is still False.
        cmbUserRoleFilter.SelectedIndex = 0
        txtHolidays.Text = dbReadControlField("Holidays")
        txtNoticeQEC.Text = dbReadControlField("Notice")
        txtNoticeQEP.Text = dbReadControlField("NoticeQEP")
        ' A stored registry string, with "True" as the default, is converted to the checkbox
        ' state. Changing it may also trigger a reload.
        ckHideDisabled.Checked = readReg("QE_Hide_Disabled_User", "True")

    End Sub

    Private Sub frmAdmin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        frmLoaded = True
        ' Runs only after frmLoaded is set, so this first filtered load uses the current search
        ' text and role filter.
        LoadUsers(True)
    End Sub
    Private Sub frmSystem_Users_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Settings are written on every close without asking, so edits to the holiday and notice
        ' boxes cannot be discarded.
        cleanOldDates(txtHolidays.Text)
        dbUpdateControlField("Holidays", txtHolidays.Text)
        dbUpdateControlField("Notice", txtNoticeQEC.Text)
        dbUpdateControlField("NoticeQEP", txtNoticeQEP.Text)
        writeReg("QE_Hide_Disabled_User", CStr(ckHideDisabled.Checked))

    End Sub
    ''' <summary>
    ''' Closing validates the children; Mono would check hidden and disabled boxes too, so a
    ''' closed user panel kept the form open.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Return ValidateChildren(ValidationConstraints.Enabled Or ValidationConstraints.Visible)
    End Function
    Private Sub tPO_MouseClick(sender As Object, e As EventArgs) Handles tSearch.DoubleClick, txtFullName.DoubleClick, _
                                 txtUserID.DoubleClick, txtEmail.DoubleClick, txtCustomer.DoubleClick, txtHolidays.DoubleClick

        ' Late-bound call; it works because every handled sender is a text box. txtCustomer and
        ' txtUserID also have other double-click handlers.
        sender.SelectAll()
    End Sub

    Private Sub btnBucketSV_Click(sender As Object, e As EventArgs) Handles btnBucketSV.Click
        frmBucketSales.ShowDialog()
        ' Disposing the default form instance makes the next reference create a new one, so each
        ' dialog opens in its starting state.
        frmBucketSales.Dispose()
    End Sub
    Private Sub btnBucketGP_Click(sender As Object, e As EventArgs) Handles btnBucketGP.Click
        frmBucketTempGP.ShowDialog()
        frmBucketTempGP.Dispose()
    End Sub
    Private Sub btnBuckettd_Click(sender As Object, e As EventArgs) Handles btnBucketTD.Click
        frmBucketTempTD.ShowDialog()
        frmBucketTempTD.Dispose()
    End Sub

    Private Sub btnStockDoor_Click(sender As Object, e As EventArgs) Handles btnStockDoor.Click
        frmStockDoor.ShowDialog()
        frmStockDoor.Dispose()
    End Sub

    Public Sub LoadUsers(Optional ByVal focus As Boolean = True)
        Try
            ' On a read failure the list is emptied rather than left stale, and the method returns
            ' before any filtering or selection.
            user = dbUsers()
        Catch ex As Exception
            MsgBox("Unable to load users: " & ex.Message)
            UserList.Clear() : lvUser.Items.Clear()
            Exit Sub
        End Try
        UserList.Clear()
        For i = 0 To UBound(user, 1)
            ' When ckHideDisabled is checked, rows whose role code equals 99 are skipped. With
            ' Option Strict off, the string cell is compared as a number.
            If ckHideDisabled.Checked And user(i, 4) = 99 Then
                '
                '   do not add to list
            Else
                Dim x As New ListViewItem(user(i, 0))
                With x
                    .SubItems.Add(user(i, 1))
                    ' The role column gets the display name from Role_toString, so filterUserRole
                    ' and fillForm match against text, not the code.
                    .SubItems.Add(user(i, 3))
                    .SubItems.Add(Role_toString(CType(user(i, 4), UserRole)))
                    .SubItems.Add(user(i, 5))
                    .SubItems.Add(user(i, 6))
                    .SubItems.Add(user(i, 7))
                    .SubItems.Add(user(i, 8))
                End With
                UserList.Add(x)
            End If
        Next
        ' Shows the full unfiltered set first; applyUserFilter may then replace it with a narrower
        ' one.
        lvUser.Items.Clear() : lvUser.Items.AddRange(UserList.ToArray)
        '
        '   Apply Search/Role filter if Load is fired during filter
        applyUserFilter()
        If focus Then
            ' lblUserID.Tag holds the row index stored by fillForm, so after a save the edited row
            ' is selected again. The change handlers set it to 0 so the first row is chosen
            ' instead. A stale index past the end throws, and the empty Catch ignores it.
            Dim tI As Integer = dbl(lblUserID.Tag)
            lvUser.Focus()
            Try
                lvUser.Items(tI).Selected = True
                lvUser.Items(tI).EnsureVisible()
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub applyUserFilter()
        If frmLoaded Then
            filterUserSearch(tSearch.Text)
            filterUserRole(cmbUserRoleFilter.Text)
        End If
    End Sub
    Private Sub filterUserSearch(ByVal Value As String)
        ' Empty search text is not skipped, but Contains("") is true for every item, so an empty
        ' box keeps all users.
        If Value = "All" Or Value Is Nothing Then Exit Sub
        Dim tmp As New List(Of ListViewItem)

        For Each lvi In UserList                                          '   filter user list with entered search criteria
            ' Case-insensitive substring match on ID or full name. For example, " Jo " becomes
            ' "jo" and matches a full name "John Smith".
            If lvi.SubItems(col.userId).Text.ToLower.Contains(Value.ToLower.Trim) Or lvi.SubItems(col.fullNm).Text.ToLower.Contains(Value.ToLower.Trim) Then
                tmp.Add(lvi)
            End If
        Next
        Me.UserList = tmp
        lvUser.Items.Clear() : lvUser.Items.AddRange(UserList.ToArray)          '   Reload filtered list
    End Sub
    Private Sub filterUserRole(ByVal Value As String)
        If Value = "All" Or Value Is Nothing Then Exit Sub
        Dim tmp As New List(Of ListViewItem)

        For Each lvi In UserList                                          '   filter user list with selected role
            ' A substring match, so one filter value can select several role names that contain
            ' it.
            If lvi.SubItems(col.role).Text.ToLower.Contains(Value.ToLower.Trim) Then tmp.Add(lvi)
        Next
        Me.UserList = tmp
        lvUser.Items.Clear() : lvUser.Items.AddRange(UserList.ToArray)          '   Reload filtered list
    End Sub
    Private Sub cmbUserRole_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUserRoleFilter.SelectedIndexChanged
        lblUserID.Tag = 0
        LoadUsers(True)                                     '   reload user list each time filter value changed
    End Sub
    Private Sub tSearch_TextChanged(sender As Object, e As EventArgs) Handles tSearch.TextChanged
        lblUserID.Tag = 0
        LoadUsers(False)                                     '   reload user list each time search value changed
    End Sub
    Private Sub ckHideDisabled_CheckedChanged(sender As Object, e As EventArgs) Handles ckHideDisabled.CheckedChanged
        lblUserID.Tag = 0
        LoadUsers(True)                                     '   reload user list 
    End Sub
    Private Sub lvUser_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvUser.ColumnClick
        ' Sorting belongs to the whole ListView, not to one column, so any header click flips the
        ' same order: descending first, then ascending.
        If lvUser.Columns(e.Column).ListView.Sorting <> SortOrder.Descending Then
            lvUser.Columns(e.Column).ListView.Sorting = SortOrder.Descending
        Else
            If lvUser.Columns(e.Column).ListView.Sorting <> SortOrder.Ascending Then
                lvUser.Columns(e.Column).ListView.Sorting = SortOrder.Ascending
            End If
        End If
    End Sub
    Private Sub lvUser_DoubleClick(sender As Object, e As EventArgs) Handles lvUser.DoubleClick
        If lvUser.SelectedItems.Count > 0 Then
            Panel1.Visible = True
            ' Only the first selected item is edited, even when several rows are selected.
            fillForm(lvUser.SelectedItems(0))
        End If
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        clearForm()
        Panel1.Visible = True
        ' An enabled txtUserID marks add mode. btnSave_Click, featureReset and the ID double-click
        ' handler all test it.
        txtUserID.Enabled = True
        txtUserID.Focus()
        ' Nothing exists to delete yet, and fillForm shows the button again when an existing user
        ' is opened.
        btnDelete.Visible = False
    End Sub
    Public Sub clearForm()
        btnAdd.Enabled = True
        txtUserID.Text = ""
        txtFullName.Text = ""
        cmbUserRole.SelectedIndex = -1
        cmbLocation.SelectedIndex = -1
        txtEmail.Text = ""
        txtCustomer.Text = ""
        ' Moves focus out of the edit panel so that a pending Validating event on its fields is
        ' not raised again here.
        cmbUserRoleFilter.Focus()
    End Sub
    Public Function setLocation(ByVal loc As String) As String
        For i = 0 To cmbLocation.Items.Count - 1
            ' Returns the first item whose text contains the code, for example the two-character
            ' prefix that btnSave_Click stores. An empty code matches the first item, and no match
            ' returns "".
            If cmbLocation.Items(i).ToString.Contains(loc) Then Return cmbLocation.Items(i)
        Next
        Return ""
    End Function
    Public Sub fillForm(ByVal item As ListViewItem)
        ' Kept so LoadUsers can reselect this row after the list is reloaded.
        lblUserID.Tag = item.Index
        ' The item text is the user number column. MakeBadge pads it to build the badge code.
        txtUserID.Tag = item.Text
        txtUserID.Text = item.SubItems(col.userId).Text
        txtFullName.Text = item.SubItems(col.fullNm).Text
        ' Setting the role text raises cmbUserRole's change events, and through them featureReset
        ' unchecks every access box. The flags must therefore be loaded after this line, as below,
        ' or they would be cleared.
        cmbUserRole.Text = item.SubItems(col.role).Text
        cmbLocation.Text = setLocation(item.SubItems(col.loc).Text)
        txtEmail.Text = item.SubItems(col.email).Text
        txtCustomer.Text = item.SubItems(col.acct).Text

        '   Load controlled access
        btnDelete.Visible = True
        btnReset.Enabled = True
        btnAdd.Enabled = False

        ' The returned array holds 17 flags, where "1" means checked. Indices run Build, Transfer,
        ' Ship, Logistics, Tempering, ZeroSales, OrderDates, UserGlass, Reports, Unship, Projects,
        ' StockGlass, BELRATO, BELRATOProd, BELRATOAdmin, Deliver, Billing. dbSetControlledAccess
        ' takes its arguments in a different order, so match each flag by name.
        Dim access() As String = dbGetControlledAccess(txtUserID.Text)
        ckBuild.Checked = If(access(0) = "1", True, False)
        ckTransfer.Checked = If(access(1) = "1", True, False)
        ckShip.Checked = If(access(2) = "1", True, False)
        ckLogistics.Checked = If(access(3) = "1", True, False)
        ckTempering.Checked = If(access(4) = "1", True, False)
        ckZeroSales.Checked = If(access(5) = "1", True, False)
        ckOrderDates.Checked = If(access(6) = "1", True, False)
        ckUserGlass.Checked = If(access(7) = "1", True, False)
        ckReports.Checked = If(access(8) = "1", True, False)
        ckUnship.Checked = If(access(9) = "1", True, False)
        ckProjects.Checked = If(access(10) = "1", True, False)
        ckStockGlass.Checked = If(access(11) = "1", True, False)
        ckBELRATO.Checked = If(access(12) = "1", True, False)
        ckBELRATOProd.Checked = If(access(13) = "1", True, False)
        ckBELRATOAdmin.Checked = If(access(14) = "1", True, False)
        ckDeliver.Checked = If(access(15) = "1", True, False)
        ckBilling.Checked = If(access(16) = "1", True, False)


    End Sub
    Private Sub txtUserID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating
        ' The checks run in this order and the first failure cancels. For example, "ab c" fails on
        ' spaces, and "abc" fails on length because it has under 4 characters. Cancelling keeps
        ' focus in the box. This only runs while the box is enabled, which is add mode.
        If dbNameUsed(txtUserID.Text) Then
            MsgBox("User ID already used!")
            e.Cancel = True
        ElseIf InStr(txtUserID.Text, " ") > 0 Then
            MsgBox("Spaces not allowed in User ID!")
            e.Cancel = True
        ElseIf Len(txtUserID.Text) < 4 Or Len(txtUserID.Text) > 20 Then
            MsgBox("User ID must be between 4 & 20 characters!")
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Handles both events, so one change of role can run this twice. Each run resets the access
    ''' boxes.
    ''' </summary>
    Private Sub cmbUserRole_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbUserRole.TextChanged, cmbUserRole.SelectedIndexChanged
        If RoleIsInhouse(cmbUserRole.Text) Then
            ' In-house roles may not have a customer account, and Validform enforces this on save.
            txtCustomer.Text = ""
            enableFeatures(True)
        Else
            enableFeatures(False)
        End If
    End Sub
    Private Sub featureReset()
        ckLogistics.Enabled = False : ckLogistics.Checked = False
        ckTempering.Enabled = False : ckTempering.Checked = False
        ckZeroSales.Enabled = False : ckZeroSales.Checked = False
        ckUserGlass.Enabled = False : ckUserGlass.Checked = False
        ckOrderDates.Enabled = False : ckOrderDates.Checked = False
        ckReports.Enabled = False : ckReports.Checked = False
        ckProjects.Enabled = False : ckProjects.Checked = False
        ckStockGlass.Enabled = False : ckStockGlass.Checked = False
        ckBELRATO.Enabled = False : ckBELRATO.Checked = False
        ckBELRATOAdmin.Enabled = False : ckBELRATOAdmin.Checked = False
        ckBELRATOProd.Enabled = False : ckBELRATOProd.Checked = False
        ckBuild.Enabled = False : ckBuild.Checked = False
        ckTransfer.Enabled = False : ckTransfer.Checked = False
        ckShip.Enabled = False : ckShip.Checked = False
        ckUnship.Enabled = False : ckUnship.Checked = False
        ckDeliver.Enabled = False : ckDeliver.Checked = False
        ckBilling.Enabled = False : ckBilling.Checked = False
        ' Badge creation needs a saved user number, so the button is off in add mode and on when
        ' editing an existing user.
        If txtUserID.Enabled Then btnBadge.Enabled = False Else btnBadge.Enabled = True

    End Sub

    Private Sub enableFeatures(val As Boolean)
        ' Hides the access panel for roles that are not in-house. The role branches below still
        ' run after the reset.
        pnlAccess.Visible = val
        featureReset()
        ' Admin enables only StockGlass and BELRATO. Production and CSR each enable 13 boxes, with
        ' different sets. Any other role leaves every box disabled and unchecked.
        If Role_toUserRole(cmbUserRole.Text) = UserRole.Admin Then
            ckStockGlass.Enabled = True
            ckBELRATO.Enabled = True
        ElseIf Role_toUserRole(cmbUserRole.Text) = UserRole.Production Then
            ckBELRATOAdmin.Enabled = True
            ckBELRATOProd.Enabled = True
            ckBuild.Enabled = True
            ckTransfer.Enabled = True
            ckShip.Enabled = True
            ckUnship.Enabled = True
            ckDeliver.Enabled = True
            ckBilling.Enabled = True
            ckLogistics.Enabled = True
            ckTempering.Enabled = True
            ckReports.Enabled = True
            ckStockGlass.Enabled = True
            ckBELRATO.Enabled = True
        ElseIf Role_toUserRole(cmbUserRole.Text) = UserRole.CSR Then
            ckBuild.Enabled = True
            ckTransfer.Enabled = True
            ckShip.Enabled = True
            ckUnship.Enabled = True
            ckLogistics.Enabled = True
            ckTempering.Enabled = True
            ckZeroSales.Enabled = True
            ckUserGlass.Enabled = True
            ckOrderDates.Enabled = True
            ckProjects.Enabled = True
            ckReports.Enabled = True
            ckStockGlass.Enabled = True
            ckBELRATO.Enabled = True
        End If

    End Sub

    Private Sub btnBarcode_Click(sender As Object, e As EventArgs) Handles btnBadge.Click
        ' An Admin role qualifies without any box checked. Other roles need BELRATO Admin, BELRATO
        ' Prod or Deliver checked.
        If Role_toUserRole(cmbUserRole.Text) = UserRole.Admin Or ckBELRATOAdmin.Checked Or ckBELRATOProd.Checked Or ckDeliver.Checked Then
            Dim fName As String = MakeBadge()
            openLink(fName)
        Else
            MsgBox("Feature is for BELRATO Admin or Scanning")
        End If
    End Sub

    Private Function MakeBadge() As String

        ' Later lines win, so an Admin role always gives BELRATO Admin. Otherwise Deliver beats BELRATO
        ' Admin, and a user with both checked gets QEP Delivery.
        Dim mRole As String = "BELRATO User"
        If ckBELRATOAdmin.Checked Then mRole = "BELRATO Admin"
        If ckDeliver.Checked Then mRole = "QEP Delivery"
        If Role_toUserRole(cmbUserRole.Text) = UserRole.Admin Then mRole = "BELRATO Admin"
        Dim tName As String = txtFullName.Text
        ' The number from txtUserID.Tag, padded to width 6 by pad, follows the "QR" prefix in the
        ' badge code. In add mode btnSave_Click fills the Tag before any badge is made.
        Dim tID As String = pad(txtUserID.Tag, 6)

        ' Returns the path BadgeBarCode gives back. The click handler opens it, and the notify
        ' mails attach it.
        Dim FName As String = BadgeBarCode(String.Format("QR{0}", tID), tName, mRole)
        Return FName

    End Function
    Private Sub txtEmail_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEmail.Validating
        If InStr(txtEmail.Text, " ") > 0 Then
            MsgBox("Spaces not allowed in Email address!")
            e.Cancel = True
        ElseIf InStr(txtEmail.Text, "@") = 0 Or InStr(txtEmail.Text, ".") = 0 Then
            MsgBox("Enter valid Email address format!")
            e.Cancel = True
        End If
    End Sub

    Private Sub txtCustomer_DoubleClick(sender As Object, e As EventArgs) Handles txtCustomer.DoubleClick
        frmCustomer.cust = txtCustomer.Text
        ' Passes the first two characters of the location as the picker's location filter, or
        ' "All" when no location is chosen.
        If _Left(cmbLocation.Text, 2) = "" Then
            frmCustomer.cloc = "All"
        Else
            frmCustomer.cloc = _Left(cmbLocation.Text, 2)
        End If
        frmCustomer.ShowDialog()
        frmCustomer.Dispose()
        ' Reads the shared customer array after the dialog closes: index 0 is the account and
        ' index 3 its location. If reading it throws, both fields keep their old values.
        Try
            txtCustomer.Text = customer(0)
            cmbLocation.Text = setLocation(customer(3))
        Catch ex As Exception
        End Try
    End Sub
    Public Function Validform() As Boolean

        ' The blank checks return at the first failure, so only one message shows at a time.
        If txtUserID.Text.Trim = "" Then
            MsgBox("User ID cannot be blank!")
            Return False
        ElseIf txtFullName.Text.Trim = "" Then
            MsgBox("Full Name cannot be blank!")
            Return False
        ElseIf cmbUserRole.Text.Trim = "" Then
            MsgBox("User Role cannot be blank!")
            Return False
        ElseIf cmbLocation.Text.Trim = "" Then
            MsgBox("Location cannot be blank!")
            Return False
        ElseIf txtEmail.Text.Trim = "" Then
            MsgBox("Email cannot be blank!")
            Return False
        End If
        ' BELRATO Admin implies scanning, and this sets the box before the access flags are saved.
        If ckBELRATOAdmin.Checked Then ckBELRATOProd.Checked = True
        ' Disabled roles skip the account rules. Other roles must have an account exactly when
        ' they are not in-house.
        If Not RoleIsDisabled(cmbUserRole.Text) Then
            If Not RoleIsInhouse(cmbUserRole.Text) Then
                If txtCustomer.Text.Trim = "" Then
                    MsgBox("Customer Account cannot be blank for a Customer Role!")
                    Return False
                End If
            End If
            If RoleIsInhouse(cmbUserRole.Text) Then
                If txtCustomer.Text.Trim <> "" Then
                    MsgBox("Customer Account should be blank for an Employee Role!")
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        clearForm()
        txtUserID.Enabled = False
        Panel1.Visible = False
        ' Passing True reselects the row last opened, because lblUserID.Tag still holds its index.
        LoadUsers(True)
    End Sub
    Private Function ckVal(ByVal this As CheckBox) As String
        If this.Checked Then
            ' The Integer becomes "1" or "0" through the String return type, matching the "1" test
            ' used when fillForm loads the flags.
            Return 1
        Else
            Return 0
        End If
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Validform() Then
            ' Add mode inserts a new user; otherwise the existing row keyed by the User ID is
            ' updated.
            If txtUserID.Enabled Then
                '
                '   add to database
                '
                newPassword = dbAddUser(txtUserID.Text, txtFullName.Text, Role_toUserRole(cmbUserRole.Text), _Left(cmbLocation.Text, 2), txtEmail.Text, txtCustomer.Text)
                ' Remembered so the password can be mailed again later by double-clicking the ID.
                newPasswordUser = txtUserID.Text
                Dim user() As String = dbValidUserID(txtUserID.Text)
                ' Looks up the new row to get its user number, which MakeBadge needs if
                ' informNewUser attaches a badge.
                txtUserID.Tag = user(0)
                If MsgBox("Notify User?", MsgBoxStyle.YesNo, "Send Notification") = MsgBoxResult.Yes Then
                    ' The mail reads the current form and checkboxes, so it must be sent before
                    ' clearForm below empties them.
                    informNewUser()
                End If
            Else
                '
                '   update user in database
                '
                dbUpdateUser(txtUserID.Text, txtFullName.Text, Role_toUserRole(cmbUserRole.Text), _Left(cmbLocation.Text, 2), txtEmail.Text, txtCustomer.Text)
                If MsgBox("Notify User?", MsgBoxStyle.YesNo, "Send Notification") = MsgBoxResult.Yes Then
                    informUser()
                End If
            End If
            ' Access flags are written after both the add path and the update path, in the
            ' parameter order of dbSetControlledAccess.
            dbSetControlledAccess(txtUserID.Text, ckVal(ckBuild), ckVal(ckTransfer), ckVal(ckShip), ckVal(ckUnship), _
                                  ckVal(ckLogistics), ckVal(ckTempering), ckVal(ckZeroSales), ckVal(ckOrderDates), _
                                  ckVal(ckUserGlass), ckVal(ckReports), ckVal(ckProjects), ckVal(ckStockGlass), ckVal(ckBELRATO), ckVal(ckBELRATOProd), ckVal(ckBELRATOAdmin), ckVal(ckDeliver), ckVal(ckBilling))
            clearForm()
            txtUserID.Enabled = False
            Panel1.Visible = False
            LoadUsers(True)
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If MsgBox("Are you sure you want to Delete this user", MsgBoxStyle.YesNo, "DELETE " & txtUserID.Text) = MsgBoxResult.Yes Then
            ' The self-delete check runs only after confirmation and compares the ID against the
            ' signed-in user's MyUser(1).
            If txtUserID.Text = MyUser(1) Then
                MsgBox("You cannot delete your own account!")
                Exit Sub
            End If
            dbDeleteUser(txtUserID.Text)
            clearForm()
            txtUserID.Enabled = False
            Panel1.Visible = False
            LoadUsers(True)
        End If
    End Sub
    ''' <summary>
    ''' Plain password from the last add or reset, used only to fill the notification mails.
    ''' </summary>
    Private newPassword As String
    ''' <summary>
    ''' Login ID of the user that newPassword was set for.
    ''' </summary>
    Private newPasswordUser As String
    Private Function QE_InstallLink() As String
        Return "<p>Link to <a href=""http://setup.example/setup.exe"">" &
                "Install PRINEMEX Creator</a><br>" &
                "http://setup.example/setup.exe<br><br>"
    End Function
    Private Function QE_ShopFloorLink() As String
        ' And binds tighter than Or, so the Admin role name always gets the link. The Production
        ' and CSR names get it only with Build, Transfer or Ship checked. The match is on exact
        ' display text.
        If cmbUserRole.Text = "PRINEMEX Admin" Or (cmbUserRole.Text = "PRINEMEX Production" Or cmbUserRole.Text = "PRINEMEX CSR") And (ckBuild.Checked Or ckTransfer.Checked Or ckShip.Checked) Then
            Return "<p>Link to <a href=""http://setup.example/ShopFloor/setup.exe"">" &
                    "Install PRINEMEX PRODUCTION</a><br>" &
                    "http://setup.example/ShopFloor/setup.exe<br><br>"
        Else
            Return ""
        End If
    End Function

    Public Sub informUser()
        Dim msg As String = ""
        ' User-entered text is HTML-encoded before going into the HTML body. The role and location
        ' come from combo boxes and are inserted unencoded.
        msg &= "User maintenance for <b>" & System.Net.WebUtility.HtmlEncode(txtFullName.Text) & "</b> performed by " & System.Net.WebUtility.HtmlEncode(MyUser(3)) & "<br>"
        msg &= "LoginID: " & System.Net.WebUtility.HtmlEncode(txtUserID.Text) & "<br>"
        msg &= "Assigned role: " & cmbUserRole.Text & "<br>"
        msg += "Assigned branch: " & cmbLocation.SelectedItem & "<br>"
        ' A disabled role gets a single line in place of the customer-scope line. AccessDetail
        ' still appends its section.
        If RoleIsDisabled(cmbUserRole.Text) Then
            msg &= "All Access Disabled "
        Else
            If txtCustomer.Text = "" Then
                msg &= "Access to all customers "
            Else
                ' Shows the customer's name looked up from the account, not the raw account code.
                msg &= "Access to customer account: " + System.Net.WebUtility.HtmlEncode(dbCustomerName(txtCustomer.Text))
            End If
        End If
        msg &= AccessDetail()
        msg &= "<br>"
        msg &= "<p>"
        msg &= QE_InstallLink()
        msg &= QE_ShopFloorLink()
        Dim BadgeFile As String = ""
        ' The badge is attached only for BELRATO scanning or admin; otherwise the attachment path
        ' stays empty.
        If ckBELRATOProd.Checked Or ckBELRATOAdmin.Checked Then BadgeFile = MakeBadge()
        ' The cc address is empty, and an empty BadgeFile means the mail has no attachment.
        sendEmail(txtEmail.Text, "", BadgeFile, "PRINEMEX Creator - User Change", msg, False)
    End Sub
    Public Sub informNewUser()
        Dim msg As String = ""
        msg &= "User Added: <b>" & System.Net.WebUtility.HtmlEncode(txtFullName.Text) & "</b> performed by " & System.Net.WebUtility.HtmlEncode(MyUser(3)) & "<br>"
        msg &= "LoginID: " & System.Net.WebUtility.HtmlEncode(txtUserID.Text) & "<br>"
        ' Only correct right after dbAddUser or a password reset for this user.
        ' userID_Label_DoubleClick checks that before resending.
        msg &= "Password: " & System.Net.WebUtility.HtmlEncode(newPassword) & "<br>"
        msg &= "Assigned role: " & cmbUserRole.Text & "<br>"
        If RoleIsDisabled(cmbUserRole.Text) Then
            msg &= "Access to customer account: " & "None <br>"
        Else
            If txtCustomer.Text = "" Then
                msg &= "Access to all customers <br>"
            Else
                msg &= "Access to customer account: " + System.Net.WebUtility.HtmlEncode(dbCustomerName(txtCustomer.Text)) & "<br>"
            End If
        End If
        msg &= AccessDetail()
        msg &= "<br>"
        msg &= "<p><h5>You will be prompted to change password on next login !</h5>"
        msg &= "<p>"
        msg &= QE_InstallLink()
        msg &= QE_ShopFloorLink()
        Dim BadgeFile As String = ""
        ' The badge rule is the same as in informUser: attach only for BELRATO Prod or BELRATO
        ' Admin.
        If ckBELRATOProd.Checked Or ckBELRATOAdmin.Checked Then BadgeFile = MakeBadge()
        sendEmail(txtEmail.Text, "", BadgeFile, "PRINEMEX Creator - User Added", msg, False)
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If MsgBox("Reset Password?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Offers a random password as the default. Cancel returns an empty string, which exits
            ' before any change.
            Dim enteredPassword As String = InputBox("Set users password", "Password Reset", RandomPassword)
            If enteredPassword = "" Then Exit Sub
            newPassword = enteredPassword
            newPasswordUser = txtUserID.Text
            dbUpdateUserPasshash(txtUserID.Text, newPassword)
            If MsgBox("Notify User?", MsgBoxStyle.YesNo, "Send Notification") = MsgBoxResult.Yes Then informPasswordReset()
            ' Blocks a second reset until fillForm opens a user again.
            btnReset.Enabled = False
        End If
    End Sub
    Public Sub informPasswordReset()                '   user password reset
        Dim msg As String = ""
        msg &= "Password reset for: <b>" & System.Net.WebUtility.HtmlEncode(txtFullName.Text) & "</b> performed by " & System.Net.WebUtility.HtmlEncode(MyUser(3)) & "<br>"
        msg &= "LoginID: " & System.Net.WebUtility.HtmlEncode(txtUserID.Text) & "<br>"
        msg &= "Password: " & System.Net.WebUtility.HtmlEncode(newPassword) & "<br>"
        msg &= "<p><h4>You will be prompted to change password on next login !</h4>"
        msg &= "<p>"
        sendEmail(txtEmail.Text, "", "", "PRINEMEX Creator - Password Reset", msg, False)
    End Sub
    Private Sub userID_Label_DoubleClick(sender As Object, e As EventArgs) Handles lblUserID.DoubleClick, txtUserID.DoubleClick
        ' Resends only in edit mode and only for the user whose password was last set in this
        ' session, so a password is never mailed to a different user.
        If txtUserID.Text <> "" AndAlso Not txtUserID.Enabled AndAlso txtUserID.Text = newPasswordUser Then informNewUser()
    End Sub

    Private Function AccessDetail() As String
        ' Starts with two breaks, so roles other than CSR and Production return only a gap and no
        ' list.
        Dim msg As String = "<br><br>"
        If (Role_toUserRole(cmbUserRole.Text) = UserRole.CSR Or Role_toUserRole(cmbUserRole.Text) = UserRole.Production) Then
            ' Production-app flags come first, then a blank line, the other feature flags, another
            ' blank line, and the stock and BELRATO flags. Each label comes from its checkbox
            ' text.
            If ckBELRATOAdmin.Checked Then msg &= "Access to PRINEMEX Production " & ckBELRATOAdmin.Text & "<br>"
            If ckBELRATOProd.Checked Then msg &= "Access to PRINEMEX Production " & ckBELRATOProd.Text & "<br>"
            If ckBuild.Checked Then msg &= "Access to PRINEMEX Production " & ckBuild.Text & "<br>"
            If ckTransfer.Checked Then msg &= "Access to PRINEMEX Production " & ckTransfer.Text & "<br>"
            If ckShip.Checked Then msg &= "Access to PRINEMEX Production " & ckShip.Text & "<br>"
            If ckUnship.Checked Then msg &= "Access to PRINEMEX Production " & ckUnship.Text & "<br>"
            If ckDeliver.Checked Then msg &= "Access to PRINEMEX Production " & ckDeliver.Text & "<br>"
            If ckBilling.Checked Then msg &= "Access to PRINEMEX Production " & ckBilling.Text & "<br>"
            msg &= "<br>"
            If ckZeroSales.Checked Then msg &= "Access to " & ckZeroSales.Text & "<br>"
            If ckOrderDates.Checked Then msg &= "Access to " & ckOrderDates.Text & "<br>"
            If ckUserGlass.Checked Then msg &= "Access to " & ckUserGlass.Text & "<br>"
            If ckReports.Checked Then msg &= "Access to " & ckReports.Text & "<br>"
            If ckProjects.Checked Then msg &= "Access to " & ckProjects.Text & "<br>"
            If ckLogistics.Checked Then msg &= "Access to " & ckLogistics.Text & "<br>"
            If ckTempering.Checked Then msg &= "Access to " & ckTempering.Text & "<br>"
            msg &= "<br>"
            If ckStockGlass.Checked Then msg &= "Access to " & ckStockGlass.Text & "<br>"
            If ckBELRATO.Checked Then msg &= "Access to " & ckBELRATO.Text & "<br>"

        End If
        Return msg
    End Function

End Class
