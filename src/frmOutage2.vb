Public Class frmOutage2

    ''' <summary>
    ''' Set by the caller before showing: Dist is the wall's plumb distance, LR the side ("L" or
    ''' "R") and val the wall label text. Dist and val are read back after closing.
    ''' </summary>
    Public Dist As String
    Public LR As String
    Public val As String

    Private Sub frmOutage2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblOutage.Text = IIf(LR = "L", "Left Wall", "Right Wall")

        cmbOutage.Items.Clear()
        With cmbOutage.Items
            .Add("In")
            .Add("Plumb")
            .Add("Out")
        End With

        With cmbOutageVal.Items
            ' Same amounts as frmOutage: 0 to 24 sixteenths, skipping 1/16.
            For i = 0 To 24
                If i <> 1 Then
                    .Add(Frac(i * 0.0625))
                End If
            Next
        End With

        ' A special outage is a five-character style ("Upper", "Lower", "K-Cut") followed by the
        ' outage, the form PanelDims.setLeftOutage/setRightOutage read back.
        Dim txt As String = Trim(val)
        If _Left(txt, 1) = "L" Or _Left(txt, 1) = "K" Or _Left(txt, 1) = "U" Then
            cmbStyle.SelectedItem = _Left(txt, 5)
            txt = Mid(txt, 6).Trim
            txtDist.Text = dbl(Dist)
        Else
            cmbStyle.SelectedIndex = 0
        End If
        If InStr(txt, " ") > 0 Then
            cmbOutage.SelectedItem = _Left(txt, InStr(txt, " ") - 1)
            cmbOutageVal.SelectedItem = Mid(txt, InStr(txt, " ")).Trim
        Else
            cmbOutage.SelectedItem = IIf(txt = "", "Plumb", txt)
            cmbOutageVal.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStyle.SelectedIndexChanged
        ' Only a partial outage has a height where the wall turns.
        txtDist.Enabled = cmbStyle.SelectedIndex > 0
        If cmbStyle.SelectedIndex = 0 Then txtDist.Text = "0"
    End Sub

    Private Sub cmbOutage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOutage.SelectedIndexChanged
        If cmbOutage.SelectedItem = "Plumb" Then cmbOutageVal.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim plumb As Boolean = cmbOutage.SelectedItem = "Plumb"
        If plumb And cmbOutageVal.SelectedIndex > 0 Then
            MsgBox("Select Outage Direction", vbCritical, "Outage Error")
            cmbOutage.Focus()
            Exit Sub
        End If
        If Not plumb And cmbOutageVal.SelectedIndex <= 0 Then
            MsgBox("Select Outage Amount", vbCritical, "Outage Error")
            cmbOutageVal.Focus()
            Exit Sub
        End If
        If cmbStyle.SelectedIndex > 0 And Not plumb Then
            If Not IsNumeric(txtDist.Text) OrElse dbl(txtDist.Text) <= 0 Then
                MsgBox("Enter the Distance from the Bottom", vbCritical, "Outage Error")
                txtDist.Focus()
                Exit Sub
            End If
            val = cmbStyle.SelectedItem & " " & cmbOutage.SelectedItem & " " & cmbOutageVal.SelectedItem
            Dist = dbl(txtDist.Text)
        Else
            val = cmbOutage.SelectedItem & IIf(cmbOutageVal.SelectedIndex > 0, " " & cmbOutageVal.SelectedItem, "")
            Dist = "0"
        End If
        Me.Close()
    End Sub

    Private Sub lblReset_Click(sender As Object, e As EventArgs) Handles lblReset.Click
        cmbStyle.SelectedIndex = 0
        cmbOutage.SelectedItem = "Plumb"
        cmbOutageVal.SelectedIndex = 0
        btnOK_Click(sender, e)
    End Sub
End Class
