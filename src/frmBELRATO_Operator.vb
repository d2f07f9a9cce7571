''' <summary>
''' Shows operator activity for one facility over a date range, grouped by user when r1 is checked
''' or by event when r2 is checked. On load it takes one-shot values from the shared
''' frmBELRATO_Events_* variables, sets the date pickers and combos, and fills the user list through
''' loadDropdowns. Changing a filter only turns btnSubmit lime. loadData runs on submit or refresh,
''' on a double click of lblToday, or at Shown when an event was passed in. It builds rows in
''' LoadList through LoadItems and puts them into LV1 in one AddRange, and lblCSV exports what LV1
''' holds.
''' </summary>
Public Class frmBELRATO_Operator
    ''' <summary>
    ''' Stays False during Load so that ValueChanged events raised while the pickers are set neither
    ''' mark the button lime nor let loadData run. It is set True at the end of Load and again in
    ''' Shown.
    ''' </summary>
    Dim frmLoaded As Boolean
    Dim belratoItems(,) As String
    ''' <summary>
    ''' Copies of the values passed in at open. sEvent also decides in Shown whether to load at
    ''' once. loadData declares locals with these names that hide them.
    ''' </summary>
    Dim dt1 As String, dt2 As String, sEvent As String
    ''' <summary>
    ''' Column positions within each row returned by the belratoLoadOperatorActivity functions.
    ''' LoadItems reads user, lites, sqft and weight.
    ''' </summary>
    Public Enum Col
        _event = 0
        user = 1
        lites = 2
        sqft = 3
        weight = 4
    End Enum

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control in tab order, and the key press itself is
        ' suppressed.
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        frmLoaded = False

        If Dev Then
            BackColor = DevColor
        End If

        ' Each shared value is copied and then cleared, so it applies only to this opening. A
        ' later open falls back to today's dates and "All".
        dt1 = frmBELRATO_Events_dt1
        frmBELRATO_Events_dt1 = ""

        dt2 = frmBELRATO_Events_dt2
        frmBELRATO_Events_dt2 = ""

        sEvent = frmBELRATO_Events_sEvent
        frmBELRATO_Events_sEvent = ""

        If dt1 <> "" Then
            dtFrom.Value = CDate_(dt1, "M/d/yy")
        Else
            dtFrom.Value = calculateDaysBefore(0, Today, "")
        End If

        If dt2 <> "" Then
            dtTo.Value = CDate_(dt2, "M/d/yy")
        Else
            dtTo.Value = calculateDaysAfter(0, Today, "")
        End If

        ' Any exception from the registry read or the user query is swallowed, and frmLoaded is
        ' still set True afterwards.
        Try

            cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")

            If sEvent <> "" Then
                cmbEvent.Text = sEvent
            Else
                cmbEvent.Text = "All"
            End If

            ' Must run after the facility and dates are set, because it queries with them.
            ' cmbCreated is set to "All" afterwards because loadDropdowns restores the earlier
            ' text, which is empty at this point.
            loadDropdowns()
            cmbCreated.Text = "All"

        Catch ex As Exception

        End Try

        frmLoaded = True

    End Sub

    ''' <summary>
    ''' Rebuilds the user list with "All" at index 0, which loadData skips when it loops over the
    ''' users. If the query returns Nothing, the list is left as it was.
    ''' </summary>
    Private Sub loadDropdowns()

        Dim usrs(,) As String = belratoLoadDistinctActivityUsers(cmbFacility.Text, dtFrom.Value, dtTo.Value)

        If usrs Is Nothing Then Exit Sub

        Dim curUser As String = cmbCreated.Text

        cmbCreated.Items.Clear()
        cmbCreated.Items.Add("All")

        For i As Integer = 0 To UBound(usrs)
            If usrs(i, 0) IsNot Nothing Then
                cmbCreated.Items.Add(usrs(i, 0))
            End If
        Next

        cmbCreated.Text = curUser

    End Sub

    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLoaded = True

        btnSubmit.BackColor = Color.Lime

        ' A passed-in event means the caller expects results at once, so the data loads without
        ' waiting for a submit.
        If sEvent <> "" Then
            btnSubmit.BackColor = SystemColors.Control
            loadData()
        End If

    End Sub

    Private Sub me_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
    End Sub

    ''' <summary>
    ''' Any filter change flags that the shown results are stale. The frmLoaded check keeps this
    ''' from firing during Load.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCreated.SelectedIndexChanged, dtFrom.ValueChanged, dtTo.ValueChanged, cmbEvent.SelectedIndexChanged, r1.CheckedChanged, r2.CheckedChanged
        If frmLoaded Then
            btnSubmit.BackColor = Color.Lime
        End If
    End Sub

    Private Sub cmbFacility_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged
        loadDropdowns()
        If sender.name = "cmbFacility" Then
            writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
        End If
    End Sub

    ''' <summary>
    ''' Sets both dates to today and loads at once.
    ''' </summary>
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles lblToday.DoubleClick
        btnSubmit.BackColor = SystemColors.Control
        dtFrom.Value = Today
        dtTo.Value = Today
        loadData()
    End Sub

    ''' <summary>
    ''' Uses CloseUp, so the user list is queried once when the calendar closes rather than on every
    ''' value change.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.CloseUp, dtTo.CloseUp
        loadDropdowns()
    End Sub

    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles btnRefresh.Click, btnSubmit.Click
        btnSubmit.BackColor = SystemColors.Control
        loadData()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        btnSubmit.BackColor = Color.Lime
        LV1.Items.Clear()
    End Sub

    Private Sub loadData()

        If frmLoaded = False Then
            Exit Sub
        End If

        If cmbFacility.Text = "" Then Exit Sub

        ' The dates are turned into strings by implicit conversion, which uses the current
        ' culture's format.
        Dim dt1 As String = dtFrom.Value
        Dim dt2 As String = dtTo.Value
        Dim sEvent As String = cmbEvent.Text
        Dim sUser As String = cmbCreated.Text

        LV1.Items.Clear()
        lblCount.Text = "LOADING"

        ' Forces a repaint so "LOADING" shows before the blocking queries run.
        Refresh()

        LoadList.Clear()
        Dim belratoItems(,) As String = {}
        Dim dt As String = "MM/dd/yyyy"

        ' With all users and grouping by user, one query runs per user from index 1 onward. For
        ' example, items All, A, B give queries for A and B. If A returns 3 rows, the list gets a
        ' blank row, a label row "A" and 3 data rows. If neither radio button is checked, no
        ' branch matches and the list stays empty.
        If sUser = "All" And r1.Checked Then
            For i As Integer = 1 To cmbCreated.Items.Count - 1
                belratoItems = belratoLoadOperatorActivity_1(cmbFacility.Text, cmbEvent.Text, cmbCreated.Items(i), dt1, dt2)
                ' Length counts every element of the 2D result, while UBound gives the last row
                ' index used by the inner loop.
                If belratoItems.Length > 0 Then
                    LoadList.Add(New ListViewItem(""))
                    For j As Integer = 0 To UBound(belratoItems)
                        LoadItems(j, String.Format("{0}", cmbCreated.Items(i)), belratoItems)
                    Next
                End If
            Next
        ElseIf sEvent = "All" And r2.Checked Then
            For i As Integer = 1 To cmbEvent.Items.Count - 1
                belratoItems = belratoLoadOperatorActivity_2(cmbFacility.Text, cmbEvent.Items(i), cmbCreated.Text, dt1, dt2)
                If belratoItems.Length > 0 Then
                    LoadList.Add(New ListViewItem(""))
                    For j As Integer = 0 To UBound(belratoItems)
                        LoadItems(j, String.Format("{0}", cmbEvent.Items(i)), belratoItems)
                    Next
                End If
            Next
        ElseIf sUser <> "All" And r1.Checked Then
            belratoItems = belratoLoadOperatorActivity_1(cmbFacility.Text, cmbEvent.Text, cmbCreated.Text, dt1, dt2)
            If belratoItems.Length > 0 Then
                LoadList.Add(New ListViewItem(""))
                For j As Integer = 0 To UBound(belratoItems)
                    LoadItems(j, String.Format("{0}", cmbCreated.Text), belratoItems)
                Next
            End If
        ElseIf sEvent <> "All" And r2.Checked Then
            belratoItems = belratoLoadOperatorActivity_2(cmbFacility.Text, cmbEvent.Text, cmbCreated.Text, dt1, dt2)
            If belratoItems.Length > 0 Then
                LoadList.Add(New ListViewItem(""))
                For j As Integer = 0 To UBound(belratoItems)
                    LoadItems(j, String.Format("{0}", cmbEvent.Text), belratoItems)
                Next
            End If
        End If

        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray())

        lblCount.Text = "LOADED"
        lblCSV.Enabled = True

    End Sub

    ''' <summary>
    ''' Adds a label row before row 0 of a group, then one data row. The data row shows the user
    ''' indented in the first column, with lites, sqft and weight as subitems. In event grouping the
    ''' label is the event and the first column is still the user.
    ''' </summary>
    Private Sub LoadItems(ByVal idx As Integer, ByVal label As String, ByVal items(,) As String)
        Dim li As ListViewItem
        Dim lbl As ListViewItem

        If idx = 0 Then  'If first item, add label
            lbl = New ListViewItem(String.Format("{0}", label))
            lbl.ForeColor = Color.Black
            LoadList.Add(lbl)
        End If

        li = New ListViewItem(String.Format("   {0} ", items(idx, Col.user)))
        li.ForeColor = Color.Black
        With li
            .SubItems.Add(items(idx, Col.lites))
            .SubItems.Add(items(idx, Col.sqft))
            .SubItems.Add(items(idx, Col.weight))
        End With
        LoadList.Add(li)

    End Sub

    ''' <summary>
    ''' Set on right mouse-down and read by the Copy Cell menu to find the cell that was clicked.
    ''' </summary>
    Dim hit As ListViewHitTestInfo

    Private LoadList As New List(Of ListViewItem)

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem IsNot Nothing Then
            ' The copied text gets a trailing space.
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then
                Beep()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header cells are joined with commas. rData gets one column more than LV1 has, and that extra
    ''' column is never filled. Blank and label rows have fewer subitems, so their missing cells are
    ''' padded with "". After export the label is disabled until the next load enables it again.
    ''' </summary>
    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click

        If LV1.Items.Count > 0 Then
            Dim rptName As String = String.Format("{0} Export", Me.Text)
            Dim sTmp As String = ""
            Dim rData(,) As String
            Dim i As Integer

            For i = 0 To LV1.Columns.Count - 1
                sTmp = sTmp & String.Format("{0}", LV1.Columns(i).Text)
                If i < LV1.Columns.Count - 1 Then sTmp = sTmp & ","
            Next

            ReDim rData(LV1.Items.Count - 1, LV1.Columns.Count)

            For i = 0 To LV1.Items.Count - 1
                For j As Integer = 0 To LV1.Columns.Count - 1
                    Try
                        If LV1.Items(i).SubItems.Count > j Then
                            rData(i, j) = LV1.Items(i).SubItems(j).Text
                        Else
                            rData(i, j) = ""
                        End If

                    Catch ex As Exception
                        rData(i, j) = ""
                    End Try
                Next
            Next

            writeCSV(rptName, sTmp, rData, True, False)

            lblCSV.Enabled = False
        End If
    End Sub
End Class
