''' <summary>
''' Dialog that edits four public string fields: Load copies Seat, Rise, Level and Plumb into two
''' text boxes and two labels, Save validates them and copies them back before closing, Reset sets
''' Seat and Rise to 0 and restores the label words before closing, and Cancel closes without
''' writing anything. Clicking either label opens frmOutage modally and writes its returned val into
''' that label. Callers set the fields before showing the form and read them after it closes.
''' </summary>
Public Class frmEuroNotch

    Public Seat As String
    Public Rise As String
    Public Level As String
    Public Plumb As String

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmEuroNotch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txtBW.Text = Seat
        lblLev2.Text = Level
        txtBH.Text = Rise
        lblPlm1.Text = Plumb

    End Sub

    Private Sub lblReset_Click(sender As Object, e As System.EventArgs) Handles lblReset.Click
        ' The Integer 0 is stored as the string "0".
        Seat = 0
        Rise = 0
        Level = "Level"
        Plumb = "Plumb"
        Me.Close()
    End Sub

    Private Sub lblLev2_Click(sender As System.Object, e As System.EventArgs) Handles lblLev2.Click, lblPlm1.Click
        ' LR comes from this form's Tag and HV from the clicked label's Tag, and only the first
        ' character of each is passed.
        Dim m_LR As String = _Left(Tag, 1)
        Dim m_HV As String = _Left(sender.Tag, 1)

        frmOutage.HV = m_HV
        frmOutage.LR = m_LR
        frmOutage.val = sender.text
        frmOutage.ShowDialog()
        sender.text = frmOutage.val
        frmOutage.Dispose()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal ev As EventArgs) Handles btnSave.Click
        Dim s As String = ""

        ' The text is converted to a number for the comparison, so "0.25" adds a message and "0.5"
        ' passes.
        If txtBW.Text < 0.5 Then
            s += "! Enter Buttress Width greater than 1/2." & vbCrLf

        End If

        If txtBH.Text < 0.5 Then
            s += "! Enter Buttress Height greater than 1/2." & vbCrLf

        End If

        ' Messages are collected first so that both problems show in one box, and on failure the
        ' fields stay unchanged and the form stays open.
        If Len(s) > 0 Then
            MsgBox(s, MsgBoxStyle.Critical, "Error")
        Else
            Seat = txtBW.Text
            Level = lblLev2.Text
            Rise = txtBH.Text
            Plumb = lblPlm1.Text
            Me.Close()
        End If
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
