''' <summary>
''' Walks a user through recovering a forgotten password or user name in two steps, chosen by the
''' Lost field set before the form loads. The first button looks up the account by user name or by
''' email and shows its security question, then locks that step and unlocks the answer step. The
''' second button checks the answer and either stores and shows a random new password or shows the
''' user name, copying the result to the clipboard. One tries counter spans both steps, and running
''' out of attempts ends the whole application.
''' </summary>
Public Class frmLostPassword
    Public Enum lostType
        Password
        UserID
    End Enum
    Public Lost As lostType
    Private thisUser() As String
    ''' <summary>
    ''' Both buttons check and then increment this counter, so four clicks in total pass; on the
    ''' fifth, tries is 4 and the check stops it.
    ''' </summary>
    Private tries As Integer
    Private Sub me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(Me.ActiveControl, True, True, True, False) : e.SuppressKeyPress = True
    End Sub
    Private Sub frmLostPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Lost = lostType.Password Then
            Me.Text = "Forgot Password"
            Me.lblID.Text = "Enter User Name"
        Else
            Me.Text = "Forgot User Name"
            Me.lblID.Text = "Enter Email Address"
        End If
    End Sub
    Private Sub txtID_Validating(sender As Object, e As EventArgs) Handles valid1.Click
        ' End terminates the entire application, not just this form.
        If tries > 3 Then MsgBox("too many attempts") : End
        If Lost = lostType.Password Then
            tries += 1
            thisUser = dbValidUserID(txtID.Text)
            ' An empty result or an empty second field is treated as an unknown user name.
            If thisUser.Length = 0 OrElse thisUser(1) = "" Then MsgBox("Invalid User Name") : Exit Sub
            ' Field 12 is the question number; an empty value or "0" means no question is set, and
            ' this check also keeps CInt from failing on an empty string.
            If thisUser(12) = "" Or thisUser(12) = "0" Then MsgBox("This feature is coming soon !") : End
            Me.lblQ.Text = Q1_ToString(CInt(thisUser(12)))
            Me.valid1.Enabled = False
            Me.txtID.Enabled = False
            Me.valid2.Enabled = True
            Me.txtQ.Enabled = True
            Me.lblQ.Focus()
        Else
            tries += 1
            Dim theseUsers(,) As String = dbValidEmail(txtID.Text)
            ' An upper bound above zero in the first dimension means more than one row matched, so
            ' the question would be ambiguous.
            If theseUsers.Length > 0 And UBound(theseUsers, 1) > 0 Then
                MsgBox("Multiple users have this email address. This feature cannot be used")
                Me.Close()
                Exit Sub
            End If
            If theseUsers.Length = 0 OrElse theseUsers(0, 1) = "" Then MsgBox("Email address not on record") : Exit Sub
            If theseUsers(0, 14) = "" Or theseUsers(0, 14) = "0" Then MsgBox("This feature is coming soon !") : End
            Me.lblQ.Text = Q2_ToString(CInt(theseUsers(0, 14)))
            Me.valid1.Enabled = False
            Me.txtID.Enabled = False
            Me.valid2.Enabled = True
            Me.txtQ.Enabled = True
            Me.lblQ.Focus()
        End If
    End Sub
    Private Sub txtQ_Validating(sender As Object, e As EventArgs) Handles valid2.Click
        If tries > 3 Then MsgBox("too many attempts") : End
        If Lost = lostType.Password Then
            tries += 1
            ' txtID was disabled after step one, so it still holds the name that was validated
            ' there.
            Dim isGood As Boolean = dbValid_Q1(txtID.Text, txtQ.Text)
            If Not isGood Then MsgBox("Wrong Answer") : Exit Sub
            Dim newPassword As String = RandomPassword()
            ' The new password is stored before it is shown, so the displayed value is the one
            ' that is now in effect.
            dbUpdateUserPasshash(txtID.Text, newPassword)
            lblResult.Text = "New Password"
            txtResult.Text = newPassword
            My.Computer.Clipboard.SetText(newPassword)
        Else
            tries += 1
            ' A non-empty return is the user name itself; an empty string means the answer was
            ' wrong.
            Dim isGood As String = dbValid_Q2(txtID.Text, txtQ.Text)
            If isGood = "" Then MsgBox("Wrong Answer") : Exit Sub
            lblResult.Text = "Your User Name"
            txtResult.Text = isGood
            My.Computer.Clipboard.SetText(isGood)
        End If
    End Sub
    Private Sub txtResult_KeyDown(sender As Object, e As KeyEventArgs) Handles txtResult.KeyDown
        ' Every key press is discarded, so the result cannot be edited but can still be selected.
        e.SuppressKeyPress = True
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
