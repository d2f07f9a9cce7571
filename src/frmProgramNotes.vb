''' <summary>
''' Shows either the full program notes or the weekly-update notes in one text box, with the global
''' weeklyUpdate flag choosing which radio button starts checked.
''' </summary>
Public Class frmProgramNotes
    Private Sub frmProgramNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If weeklyUpdate Then
            WeeklyNotes.Checked = True
        Else
            FullNotes.Checked = True
        End If

        ' Puts the caret at the start with nothing selected.
        txtNotes.Select(0, 0)
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, and tabs become six spaces.
    ''' </summary>
    Private Sub FullNotes_CheckedChanged(sender As Object, e As EventArgs) Handles FullNotes.CheckedChanged, WeeklyNotes.CheckedChanged
        If FullNotes.Checked Then txtNotes.Text = My.Resources.ProgramNotes.Replace(vbTab, StrDup(6, " "))
        If WeeklyNotes.Checked Then txtNotes.Text = My.Resources.WeeklyUpdateNotes.Replace(vbTab, StrDup(6, " "))

    End Sub

End Class
