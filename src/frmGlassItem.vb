''' <summary>
''' A Windows form for entering a glass item that loads default choices into its edge, color,
''' thickness, handle and offset selectors. Choosing a handle preset writes matching values into the
''' hardware fields, and the hardwareEdited flag records whether the user has typed into those
''' fields since then. Validating width or height reapplies the current preset. Validating a
''' hardware field after a manual edit moves the handle selector to index 9, which no preset case
''' handles. Pressing Enter moves focus forward, and right-clicking the fabrication list opens a
''' popup menu.
''' </summary>
Public Class frmGlassItem

#Region "Form Variables"

    Private isLoading As Boolean = True
    ''' <summary>
    ''' Set when txtPS, txtPE, txtPB, txtTB or txtHole raises TextChanged. Form_Load and
    ''' cmbHandle_SelectedIndexChanged clear it after writing those fields, so only later typing
    ''' leaves it set.
    ''' </summary>
    Private hardwareEdited As Boolean = False

#End Region

#Region "Enum"

    Enum formActions
        Add
        Change
        View
    End Enum
    Public action As formActions

    Enum formResults
        Complete
        Canceled
    End Enum
    Public result As formResults


#End Region


#Region "Form Events"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MsgBox("Not ready for testing ", MsgBoxStyle.Critical, "Under Development")

        cmbEdge.SelectedIndex = 1
        cmbColor.SelectedIndex = 0
        cmbThick.SelectedIndex = 1
        cmbHandle.SelectedIndex = 0
        txtBtm.SelectedItem = "0"
        txtTop.SelectedItem = "0"
        txtLeft.SelectedItem = "0"
        txtRight.SelectedItem = "0"

        txtR1o.SelectedItem = "0"
        txtS1o.SelectedItem = "0"
        txtR2o.SelectedItem = "0"
        txtS2o.SelectedItem = "0"
        txtHnd.SelectedIndex = 0
        txtPS.SelectedItem = "0"
        txtTB.SelectedItem = "0"
        txtHole.SelectedIndex = 0
        ' Cleared last because the default selections above may raise TextChanged on txtPS, txtTB
        ' and txtHole, which would set the flag.
        hardwareEdited = False

    End Sub

#End Region


#Region "Data Load"

    Private Sub loadDetails()

    End Sub


    Private Sub loadFab()

    End Sub

#End Region

#Region "Common for entire item"


    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marking Enter as handled stops it from being processed further. Focus then moves forward
        ' to the next tab stop inside pEnt and wraps around after the last one.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            pEnt.SelectNextControl(Me.ActiveControl, True, True, False, True)
        End If
    End Sub
#End Region


#Region "Fabrication List View"
    Private Sub lv_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lv1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The popup opens at the click point, measured relative to the list view that raised
            ' the event.
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub cmbGlass1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTop.SelectedIndexChanged, txtPS.SelectedIndexChanged, cmbThick.SelectedIndexChanged, cmbEdge.SelectedIndexChanged, cmbColor.SelectedIndexChanged, txtHole.SelectedIndexChanged, txtTB.SelectedIndexChanged, txtBtm.SelectedIndexChanged, txtLeft.SelectedIndexChanged, txtRight.SelectedIndexChanged, txtHnd.SelectedIndexChanged, txtS1o.SelectedIndexChanged, txtR1o.SelectedIndexChanged, txtS2o.SelectedIndexChanged, txtR2o.SelectedIndexChanged
    End Sub

#End Region

#Region "Resizing Item"

    Private Sub txtW_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPS.Validating, txtW.Validating, txtTR.Validating, txtTL.Validating, txtPE.Validating, txtPB.Validating, txtHole.Validating, txtTB.Validating, txtS2.Validating, txtS1.Validating, txtR2.Validating, txtR1.Validating, txtH.Validating
        Try

            If sender.name = "txtW" Or sender.name = "txtH" Then

                ' A change to width or height reapplies the current handle preset so its hardware
                ' values are written again.
                Dim tempIndex As Integer = cmbHandle.SelectedIndex

                Select Case tempIndex
                    Case 9

                    Case Else
                        cmbHandle.SelectedIndex = 0
                        ' Assigning the index the combo already holds raises no
                        ' SelectedIndexChanged. Going through 0 first, which zeroes the fields,
                        ' makes the second assignment a real change so the preset is applied
                        ' again. Index 9 skips this because no preset case writes fields for it.
                        cmbHandle.SelectedIndex = tempIndex


                End Select


            ElseIf sender.name = "txtPS" Or sender.name = "txtPE" Or sender.name = "txtPB" Or sender.name = "txtTB" Or sender.name = "txtHole" Then
                ' A hardware field was typed into after the last preset, so the selector moves to
                ' 9. cmbHandle_SelectedIndexChanged has no case for 9, so the typed values stay
                ' and only the flag is cleared.
                If hardwareEdited Then cmbHandle.SelectedIndex = 9
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Enter as  Decimal, Fraction or 16th notation")
            ' Cancelling keeps focus in the field whose validation failed.
            e.Cancel = True

        End Try
    End Sub

    Private Sub hardware_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPS.TextChanged, txtPE.TextChanged, txtPB.TextChanged, txtTB.TextChanged, txtHole.TextChanged
        hardwareEdited = True
    End Sub

#End Region

    Private Sub cmbHandle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHandle.SelectedIndexChanged

        Select Case cmbHandle.SelectedIndex
            Case 0
                ' Index 0 zeroes every hardware field, and txtW_Validating passes through this
                ' state on its way back to the chosen preset.
                txtPS.SelectedItem = "0"
                txtPE.Text = "0"
                txtHole.SelectedItem = "0"
                txtTB.SelectedItem = "0"
                txtPB.Text = "0"
                txtPE.Text = "0"

            Case 1 '"6"" Pull, 2"" from Edge Center Vert, 1/2"" Holes"
                ' Presets 1 through 8 each set the hole size and write 0 to txtPB. They differ in
                ' whether they fill the pull fields or the T-bar field.
                txtPS.SelectedItem = "6"
                txtPE.Text = "2"
                txtHole.SelectedItem = "0.5"
                txtTB.SelectedItem = "0"
                txtPB.Text = "0"

            Case 2 '"8"" Pull, 2"" from Edge Center Vert, 1/2"" Holes"
                txtPS.SelectedItem = "8"
                txtPE.Text = "2"
                txtHole.SelectedItem = "0.5"
                txtTB.SelectedItem = "0"
                txtPB.Text = "0"

            Case 3 '"Knob, 2"" from Edge Center Vert, 1/2"" Holes"
                txtPS.SelectedItem = "0"
                txtPE.Text = "2"
                txtHole.SelectedItem = "0.5"
                txtTB.SelectedItem = "0"
                txtPB.Text = "0"

            Case 4 '"Knob, 2"" from Edge Center Vert, 7/8"" Holes"
                txtPS.SelectedItem = "0"
                txtPE.Text = "2"
                txtHole.SelectedItem = "0.875"
                txtTB.SelectedItem = "0"
                txtPB.Text = "0"

            Case 5 '"18"" T-Bar, Center Vert & Horiz, 1/2"" Holes"
                txtPS.SelectedItem = "0"
                txtPE.Text = "0"
                txtHole.SelectedItem = "0.5"
                txtTB.SelectedItem = "18"
                txtPB.Text = "0"

            Case 6 '"18"" T-Bar, Center Vert & Horiz, 7/8"" Holes"
                txtPS.SelectedItem = "0"
                txtPE.Text = "0"
                txtHole.SelectedItem = "0.875"
                txtTB.SelectedItem = "18"
                txtPB.Text = "0"

            Case 7 '"24"" T-Bar, Center Vert & Horiz, 1/2"" Holes"
                txtPS.SelectedItem = "0"
                txtPE.Text = "0"
                txtHole.SelectedItem = "0.5"
                txtTB.SelectedItem = "24"
                txtPB.Text = "0"

            Case 8 '"24"" T-Bar, Center Vert & Horiz, 7/8"" Holes"
                txtPS.SelectedItem = "0"
                txtPE.Text = "0"
                txtHole.SelectedItem = "0.875"
                txtTB.SelectedItem = "24"
                txtPB.Text = "0"


        End Select
        ' This runs after the writes above, whose TextChanged events set the flag, so clearing it
        ' here marks the fields as matching the chosen preset. For an index with no case, such as
        ' 9, nothing is written and only the flag is reset.
        hardwareEdited = False

    End Sub


#Region "Save_Click"

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click


    End Sub

#End Region

End Class
