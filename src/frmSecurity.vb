''' <summary>
''' Lets the signed-in user choose and answer two security questions and saves them under the user
''' id kept at load. Load fills each combo with nine entries, and index 0 counts as no choice.
''' Cancel closes the form, then logs out and ends the program when MyUser(12) or MyUser(14) is
''' empty or "0".
''' </summary>
Public Class frmSecurity
    Dim userId As String
    Private Sub frmSecurity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUser.Text = MyUser(3)
        userId = MyUser(1)
        For I = 0 To 8
            cmbQ1.Items.Add(Q1_ToString(I))
            cmbQ2.Items.Add(Q2_ToString(I))
        Next
        cmbQ1.SelectedIndex = 0
        cmbQ2.SelectedIndex = 0
    End Sub

    Function valid() As Boolean
        ' Rejecting "<= 0" refuses both the index-0 entry and -1, which means nothing is selected.
        If cmbQ1.SelectedIndex <= 0 Then
            MsgBox("Select Question #1")
            Return False
        End If
        If Len(txtQ1.Text) = 0 Then
            MsgBox("Answer Question #1")
            Return False
        End If
        If cmbQ2.SelectedIndex <= 0 Then
            MsgBox("Select Question #2")
            Return False
        End If
        If Len(txtQ2.Text) = 0 Then
            MsgBox("Answer Question #2")
            Return False
        End If
        Return True
    End Function


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If valid() Then
            ' The saved values are combo indexes, so they only keep their meaning while the
            ' Q1_ToString and Q2_ToString order stays the same.
            dbUpdateSecurityQuestion(userId, cmbQ1.SelectedIndex, txtQ1.Text, cmbQ2.SelectedIndex, txtQ2.Text)
            Close()
        End If

    End Sub

    Private Sub btnCance_Click(sender As Object, e As EventArgs) Handles btnCance.Click
        Close()
        If MyUser(12) = "" Or MyUser(12) = "0" Or MyUser(14) = "" Or MyUser(14) = "0" Then
            dbLogout("")
            End
        End If
    End Sub
End Class
