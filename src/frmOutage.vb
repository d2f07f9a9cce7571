''' <summary>
''' Dialog for editing an outage setting stored in val as a direction word, optionally followed by a
''' space and a fractional amount. HV and LR must be set before the form loads, because Load reads
''' them to offer either vertical (In/Plumb/Out) or horizontal (Rise/Level/Drop) choices and then
''' splits val to preselect both lists. OK validates the pair, rebuilds val and closes, so the
''' caller reads val afterwards.
''' </summary>
Public Class frmOutage

    Public LR As String
    Public HV As String
    Public val As String



    Private Sub frmOutage_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        cmbOutage.Items.Clear()

        If HV = "V" Then
            lblOutage.Text = "From Bottom to Top"
            ToolTip1.SetToolTip(cmbOutage, "IN makes opening smaller at upper most position, OUT makes it larger")

            With cmbOutage.Items
                .Add("In")
                .Add("Plumb")
                .Add("Out")
            End With

        Else
            If LR = "L" Then
                lblOutage.Text = "From Right to Left"
            Else
                lblOutage.Text = "From Left to Right"
            End If

            ToolTip1.SetToolTip(cmbOutage, "RISE makes opening smaller at furthest most position, DROP makes it larger")
            With cmbOutage.Items
                .Add("Rise")
                .Add("Level")
                .Add("Drop")
            End With
        End If

        cmbOutageVal.Items.Clear()

        With cmbOutageVal.Items
            ' Steps are sixteenths from 0 to 1.5, each passed through Frac; skipping i = 1 leaves
            ' out 0.0625, and index 0 is the zero amount meaning none.
            For i = 0 To 24
                If i <> 1 Then
                    .Add(Frac(i * 0.0625))
                End If

            Next
        End With

        ' Text before the first space becomes the direction and the trimmed rest becomes the
        ' amount; a value with no inner space selects only the direction, with amount index 0.
        If InStr(Trim(val), " ") > 0 Then
            cmbOutage.SelectedItem = _Left(val, InStr(val, " ") - 1)
            Dim s As String = Mid(val, InStr(val, " "), Len(val)).Trim
            cmbOutageVal.SelectedItem = s
        Else
            cmbOutage.SelectedItem = val
            cmbOutageVal.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbOutage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOutage.SelectedIndexChanged
        If cmbOutage.SelectedItem = "Level" Or cmbOutage.SelectedItem = "Plumb" Then
            cmbOutageVal.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Plumb and Level may not carry an amount, while every other direction, or no selection at
        ' all, must have one.
        If (cmbOutage.SelectedItem = "Level" Or cmbOutage.SelectedItem = "Plumb") And cmbOutageVal.SelectedIndex > 0 Then
            MsgBox("Select Outage Direction", vbCritical, "Outage Error")
            cmbOutage.Focus()
            Exit Sub
        End If
        If Not (cmbOutage.SelectedItem = "Level" Or cmbOutage.SelectedItem = "Plumb") And cmbOutageVal.SelectedIndex <= 0 Then
            MsgBox("Select Outage Amount", vbCritical, "Outage Error")
            cmbOutage.Focus()
            Exit Sub
        End If
        ' A zero amount adds nothing, so Plumb or Level comes back as the bare word.
        val = cmbOutage.SelectedItem & IIf(cmbOutageVal.SelectedIndex > 0, " " & cmbOutageVal.SelectedItem, "")
        Me.Close()
    End Sub

    Private Sub lblReset_Click(sender As Object, e As EventArgs) Handles lblReset.Click
        If HV = "V" Then
            ' Plumb or Level carries no amount, so the amount is zeroed below; the OK
            ' checks pass and the form closes.
            cmbOutage.Text = "Plumb"
        Else
            cmbOutage.Text = "Level"

        End If
        cmbOutageVal.SelectedIndex = 0
        btnOK_Click(sender, e)
    End Sub
End Class
