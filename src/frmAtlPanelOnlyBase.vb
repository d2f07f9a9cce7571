''' <summary>
''' Lets the user pick one of three panel-only base options through three checkboxes, each paired
''' with a picture that also selects it. The change handlers keep at most one box checked by
''' clearing the other two whenever one becomes checked. OK maps the checked box to a value in
''' thisOption and closes the form, so a caller reads thisOption after the form closes.
''' </summary>
Public Class frmAtlPanelOnlyBase
    Public thisOption As mAtlantic.AtlPanelOnlyBaseOpts
    Private Sub ck1_CheckedChanged(sender As Object, e As EventArgs) Handles ck1.CheckedChanged, PictureBox1.Click
        ' Checking the box from a picture click re-raises this handler with the checkbox as
        ' sender; unchecking the others re-raises their handlers, which do nothing.
        If sender Is PictureBox1 Then ck1.Checked = True
        If ck1.Checked = True Then
            ck2.Checked = False
            ck3.Checked = False
        End If

    End Sub

    Private Sub ck2_CheckedChanged(sender As Object, e As EventArgs) Handles ck2.CheckedChanged, PictureBox2.Click
        If sender Is PictureBox2 Then ck2.Checked = True
        If ck2.Checked = True Then
            ck1.Checked = False
            ck3.Checked = False

        End If
    End Sub

    Private Sub ck3_CheckedChanged(sender As Object, e As EventArgs) Handles ck3.CheckedChanged, PictureBox3.Click
        If sender Is PictureBox3 Then ck3.Checked = True
        If ck3.Checked = True Then
            ck1.Checked = False
            ck2.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' If no box is checked, thisOption keeps its earlier value.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If ck1.Checked = True Then
            thisOption = mAtlantic.AtlPanelOnlyBaseOpts.Base
        End If
        If ck2.Checked = True Then
            thisOption = mAtlantic.AtlPanelOnlyBaseOpts.Thold
        End If
        If ck3.Checked = True Then
            thisOption = mAtlantic.AtlPanelOnlyBaseOpts.None
        End If
        Me.Close()

    End Sub
End Class
