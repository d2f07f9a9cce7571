''' <summary>
''' Edits one customer's EuroGlide deduction defaults. On Shown, loadCustomerEuroGlideDefaults fills
''' the shared ded* variables, which are copied into thirteen combo boxes, and each label whose
''' combo differs from a fixed standard fraction is highlighted. Selection changes repeat the
''' highlighting only after that first fill is done. Save logs each changed value, copies the combos
''' back into the ded* variables and persists them. Reset deletes the customer's stored defaults,
''' and double-clicking the report label shows the customer's change history.
''' </summary>
Public Class frmEuroDefaults
    ''' <summary>
    ''' Must be set before the form is shown, because Load and Shown both read it to fill the
    ''' customer fields and load the defaults.
    ''' </summary>
    Public CustomerNumber As String

    'for nonstandard defaults.. use standard deductions to show
    'defaults that are not standard

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, wrapping at the end, so values
            ' can be keyed in row by row like Tab.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            ' Suppressing the key press stops Enter from also reaching the focused control or the
            ' form's default handling.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmDefaults_Load(sender As Object, e As EventArgs) Handles Me.Load
        tCust1.Text = CustomerNumber
        tCust2.Text = dbCustomerName(CustomerNumber)
    End Sub

    ''' <summary>
    ''' Starts at -1, which converts to True, so the selection handler ignores the changes made
    ''' while Shown fills the combos; Shown sets it to 0 (False) once filling is finished.
    ''' </summary>
    Dim loading As Integer = -1
    Private Sub frmEuroDefaults_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        'get customer defaults for the glide
        loadCustomerEuroGlideDefaults(CustomerNumber, btnDefault, False)

        'show current settings for defaults
        cmbBTM.Text = dedBtm
        cmbWCL.Text = dedWCL
        cmbWCP.Text = dedWCP
        cmbWTL.Text = dedWTall
        cmbWHI.Text = dedWHI
        cmbWLO.Text = dedWLO
        cmbWNO.Text = dedWNO
        cmbBCL.Text = dedBCL
        cmbBCP.Text = dedBCP
        cmbBTL.Text = dedBTall
        cmbBHI.Text = dedBHI
        cmbBLO.Text = dedBLO
        cmbBNO.Text = dedBNO

        ' One highlighting pass covers all the values just filled in, since the selection handler
        ' skipped them.
        highlightNonstandard()
        loading = 0
    End Sub

    Private Sub cmbWCL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        cmbBTM.SelectedIndexChanged,
        cmbWCL.SelectedIndexChanged,
        cmbWCP.SelectedIndexChanged,
        cmbWTL.SelectedIndexChanged,
        cmbWHI.SelectedIndexChanged,
        cmbWLO.SelectedIndexChanged,
        cmbWNO.SelectedIndexChanged,
        cmbBCL.SelectedIndexChanged,
        cmbBCP.SelectedIndexChanged,
        cmbBTL.SelectedIndexChanged,
        cmbBHI.SelectedIndexChanged,
        cmbBLO.SelectedIndexChanged,
        cmbBNO.SelectedIndexChanged

        ' A nonzero Integer converts to True here, so this exits until Shown has set loading to 0.
        If loading Then Exit Sub
        highlightNonstandard()

    End Sub
    Private Sub highlightNonstandard()

        ' Each combo is checked against its own standard, so the same text can be standard in one
        ' row and flagged in another; for example, 1/2 is standard for wall tall but 5/16 is
        ' standard for bottom tall.
        isStandard(cmbBTM, lblBTM, "3/8")

        isStandard(cmbWCL, lblWCL, "1/16")
        isStandard(cmbWCP, lblWCP, "1/8")
        isStandard(cmbWHI, lblWHI, "5/16")
        isStandard(cmbWLO, lblWLO, "3/16")
        isStandard(cmbWNO, lblWNO, "1/16")
        isStandard(cmbWTL, lblWTL, "1/2")

        isStandard(cmbBCL, lblBCL, "1/16")
        isStandard(cmbBCP, lblBCP, "1/8")
        isStandard(cmbBHI, lblBHI, "5/16")
        isStandard(cmbBLO, lblBLO, "3/16")
        isStandard(cmbBNO, lblBNO, "1/16")
        isStandard(cmbBTL, lblBTL, "5/16")

    End Sub

    Private Sub isStandard(cmb As ComboBox, lbl As Label, stdVal As String)

        ' This compares the text only, so a value such as 0.375 is flagged even though it equals
        ' 3/8; for example, "1/8" against the standard "1/16" turns the label yellow.
        If cmb.Text <> stdVal Then
            lbl.BackColor = Drawing.Color.Yellow
        Else
            lbl.BackColor = SystemColors.Control
        End If

    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        ' Only Yes deletes the defaults. The form then closes without saving or logging anything
        ' in the combos.
        If MsgBox("Are you sure you want to reset customer defaults to factory settings ?", MsgBoxStyle.YesNo, "Factory Reset") = MsgBoxResult.Yes Then
            'delete defaults for this customer
            dbDeleteCustomerDefault(CustomerNumber, "euroglide")
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closes without logging or saving, so the ded* variables keep the values that were
        ' loaded.
        Me.Close()
    End Sub
    Private Sub compare()

        ' Compares the ded* values still held from loading against the combos, so it must run
        ' before Save overwrites those variables.
        logChange(currentDefault:=dedBtm, SelectedDefault:=cmbBTM.Text, CustomerNumber, "Deductions for bottom - door")
        logChange(currentDefault:=dedWCL, SelectedDefault:=cmbWCL.Text, CustomerNumber, "Deductions for clamps - wall")
        logChange(currentDefault:=dedWCP, SelectedDefault:=cmbWCP.Text, CustomerNumber, "Deductions for clips - wall")
        logChange(currentDefault:=dedWTall, SelectedDefault:=cmbWTL.Text, CustomerNumber, "Deductions for Tall U-Channel - wall")
        logChange(currentDefault:=dedWHI, SelectedDefault:=cmbWHI.Text, CustomerNumber, "Deductions for hi-channel - wall")
        logChange(currentDefault:=dedWLO, SelectedDefault:=cmbWLO.Text, CustomerNumber, "Deductions for low-channel - wall")
        logChange(currentDefault:=dedWNO, SelectedDefault:=cmbWNO.Text, CustomerNumber, "Deductions for nothing - wall")
        logChange(currentDefault:=dedBCL, SelectedDefault:=cmbBCL.Text, CustomerNumber, "Deductions for clamps -bottom")
        logChange(currentDefault:=dedBCP, SelectedDefault:=cmbBCP.Text, CustomerNumber, "Deductions for clips - bottom")
        logChange(currentDefault:=dedBTall, SelectedDefault:=cmbBTL.Text, CustomerNumber, "Deductions for Tall U-Channel - bottom")
        logChange(currentDefault:=dedBHI, SelectedDefault:=cmbBHI.Text, CustomerNumber, "Deductions for hi-channel - bottom")
        logChange(currentDefault:=dedBLO, SelectedDefault:=cmbBLO.Text, CustomerNumber, "Deductions for low-channel - bottom")
        logChange(currentDefault:=dedBNO, SelectedDefault:=cmbBNO.Text, CustomerNumber, "Deductions for nothing - bottom")

    End Sub

    Private Sub logChange(currentDefault As String, SelectedDefault As String, customerNumber As String, opt As String)
        ' Text that has not changed produces no log entry.
        If SelectedDefault = currentDefault Then Exit Sub

        ' An empty current value means no earlier default, so a "set to" entry is logged instead
        ' of "changed from"; for example, "" and "1/16" logs "set to 1/16".
        If currentDefault <> "" Then
            logScan(160, $"Customer {customerNumber}", $"Euroglide Default: {opt} Changed from {currentDefault} to {SelectedDefault}")
        Else
            logScan(160, $"Customer {customerNumber}", $"EuroGlide Default: {opt}  set to {SelectedDefault}")
        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Only OK continues; Cancel or closing the box leaves without logging or saving.
        Select Case MsgBox("Changes will take effect on future configurations", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok

            Case Else : Exit Sub
        End Select

        compare()

        ' The ded* variables are updated before the save call, which is passed only the customer
        ' number.
        dedBtm = cmbBTM.Text
        dedWCL = cmbWCL.Text
        dedWCP = cmbWCP.Text
        dedWTall = cmbWTL.Text
        dedWHI = cmbWHI.Text
        dedWLO = cmbWLO.Text
        dedWNO = cmbWNO.Text
        dedBCL = cmbBCL.Text
        dedBCP = cmbBCP.Text
        dedBTall = cmbBTL.Text
        dedBHI = cmbBHI.Text
        dedBLO = cmbBLO.Text
        dedBNO = cmbBNO.Text


        'save EuroGlide constants
        saveCustomerEuroGlideDefaults(CustomerNumber)

        Me.Close()
    End Sub

    Private Sub lblDefaultChangeReport_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lblDefaultChangeReport.MouseDoubleClick
        Dim title As String = $"Default Changes for {tCust2.Text}"
        Dim cols As String = "date/time_150, event_650, User_100"
        Dim data As String(,)
        ' The history comes back as a two-dimensional string array and is passed to ShowReport
        ' along with the title and the column string.
        data = dbcustDefaultChanges(CustomerNumber)

        ShowReport(title, cols, data)
    End Sub
End Class
