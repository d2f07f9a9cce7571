' Sets up a planning form: on load it restores the last facility, fills the per-hour fields with
' that facility's defaults, builds due-date labels and review-day choices for the coming days,
' then calls LoadData. Facility changes, edits to the per-hour fields and review-day changes all
' rerun LoadData, but only once the shared loading flag is cleared at the end of load.
Partial Public Class frmBELRATO_Overview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter acts like Tab, moving focus forward without wrapping and including controls whose
    ''' TabStop is off; suppressing the key stops the focused control from also handling Enter.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, False, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmBELRATO_Overview_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Dev Then BackColor = DevColor

        cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")
        loadPerHourDefaults()

        ' The offsets run from one day before Today (day0) up to six days after (day7); only day2
        ' through day7 are shown.
        day0 = calculateDaysBefore(1, Today, "M/d/yyyy")
        day1 = calculateDaysAfter(0, Today, "M/d/yyyy")
        day2 = calculateDaysAfter(1, Today, "M/d/yyyy")
        day3 = calculateDaysAfter(2, Today, "M/d/yyyy")
        day4 = calculateDaysAfter(3, Today, "M/d/yyyy")
        day5 = calculateDaysAfter(4, Today, "M/d/yyyy")
        day6 = calculateDaysAfter(5, Today, "M/d/yyyy")
        day7 = calculateDaysAfter(6, Today, "M/d/yyyy")
        lbl2.Text = String.Format("Due {0}", day2)
        lbl3.Text = String.Format("Due {0}", day3)
        lbl4.Text = String.Format("Due {0}", day4)
        lbl5.Text = String.Format("Due {0}", day5)
        lbl6.Text = String.Format("Due {0}", day6)
        lbl7.Text = String.Format("Due {0}", day7)

        ' Index 0 is the designer's "Today"; these days follow it, so index 1 is tomorrow. Setting
        ' SelectedIndex raises SelectedIndexChanged, which loading suppresses.
        cmbReviewDay.Items.Add(day2)
        cmbReviewDay.Items.Add(day3)
        cmbReviewDay.Items.Add(day4)
        cmbReviewDay.Items.Add(day5)
        cmbReviewDay.Items.Add(day6)
        cmbReviewDay.Items.Add(day7)
        cmbReviewDay.SelectedIndex = 0
        LoadData()

        ' Until this point the refresh handler skips LoadData, so events raised while the controls
        ' are being filled do not trigger extra loads.
        loading = False
    End Sub

    ''' <summary>
    ''' For a facility change, the choice is saved and the defaults reloaded before LoadData, so the
    ''' data is loaded with the new facility's rates.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click, cmbFacility.SelectedIndexChanged, t12PolHr.Validated, t38PolHr.Validated, t14PolHr.Validated, t12TmpHr.Validated, t38TmpHr.Validated, t14TmpHr.Validated, cmbReviewDay.SelectedIndexChanged, tJetHr.Validated
        If sender.name = "cmbFacility" Then writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        If sender.name = "cmbFacility" Then loadPerHourDefaults()
        If loading = False Then LoadData()
    End Sub

    Private Sub loadPerHourDefaults()
        ' The facility's first character prefixes each default key; a facility starting with "X"
        ' reads "XT14", "XP12", "XWJT" and so on.
        Dim P As String = _Left(cmbFacility.Text, 1)

        t14TmpHr.Text = dbBucketDefault(P & "T14")
        t38TmpHr.Text = dbBucketDefault(P & "T38")
        t12TmpHr.Text = dbBucketDefault(P & "T12")

        t14PolHr.Text = dbBucketDefault(P & "P14")
        t38PolHr.Text = dbBucketDefault(P & "P38")
        t12PolHr.Text = dbBucketDefault(P & "P12")

        tJetHr.Text = dbBucketDefault(P & "WJT")
    End Sub
End Class
