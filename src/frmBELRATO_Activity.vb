' Shows activity statistics for one facility over a date range, optionally filtered by event and
' creator, in the LV1 list view, and can export it to CSV. Load seeds the dates, event and
' facility from values handed over by another form, and Shown runs the first query when such
' values were given. The frmLoaded flag keeps programmatic control changes from marking the Submit
' button as stale or starting reloads. loadData first fills LoadList with one block for the whole
' range and then one block per date, and only after that places the rows in the list view.
Imports System.ComponentModel

Public Class frmBELRATO_Activity

    Private frmLoaded As Boolean
    Private belratoItems(,) As String
    Private dt1 As String
    Private dt2 As String
    Private sEvent As String

    Private LoadList As New List(Of ListViewItem)

    Private hit As ListViewHitTestInfo

    ''' <summary>
    ''' Names seventeen column positions, matching the seventeen fields (0 to 16) that LoadItems
    ''' reads from each result row.
    ''' </summary>
    Public Enum Col
        _event
        lite4
        lite3
        lite2
        liteT
        sqft4
        sqft3
        sqft2
        sqftT
        inch4
        inch3
        inch2
        inchT
        lbs4
        lbs3
        lbs2
        lbsT
    End Enum

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        frmLoaded = False
        If Dev Then Me.BackColor = DevColor

        ' The hand-off values are read and then cleared, so a later opening of this form without
        ' them starts on today instead of reusing old dates.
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

        Try
            ' The facility is restored from the same key that Closing and a facility change write
            ' to.
            cmbFacility.Text = readReg("QE_OUTPUT2_LOCT", "")

            If sEvent <> "" Then
                cmbEvent.Text = sEvent
            Else
                cmbEvent.Text = "All"
            End If
            loadDropdowns()
            cmbCreated.Text = "All"
        Catch ex As Exception
            cmbCreated.Text = "All"
        End Try
        frmLoaded = True
    End Sub

    Private Sub loadDropdowns()
        ' Cleared while the creator list is rebuilt, so the selection events it raises neither
        ' turn Submit lime nor reload; it is set back on both exit paths.
        frmLoaded = False

        Dim x As String(,)
        x = belratoLoadDistinctActivityUsers(cmbFacility.Text, dtFrom.Value, dtTo.Value)
        If x Is Nothing Then
            frmLoaded = True
            Exit Sub
        End If

        ' The previous creator text is kept and put back after the list is refilled, so a chosen
        ' creator survives a change of facility or dates.
        Dim sCurr As String = cmbCreated.Text
        cmbCreated.Items.Clear()
        cmbCreated.Items.Add("All")
        Dim y As Integer = UBound(x)
        For i = 0 To y
            If x(i, 0) IsNot Nothing Then cmbCreated.Items.Add(x(i, 0))
        Next
        cmbCreated.Text = sCurr
        frmLoaded = True
    End Sub

    Private Sub frm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        frmLoaded = True
        btnSubmit.BackColor = Color.Lime
        ' A passed end date or event means the caller wants results straight away, so the query
        ' runs without waiting for Submit.
        If dt2 <> "" Or sEvent <> "" Then
            btnSubmit.BackColor = SystemColors.Control
            loadData()
        End If
    End Sub

    Private Sub me_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtFrom.ValueChanged, dtTo.ValueChanged, cmbEvent.SelectedIndexChanged, cmbCreated.SelectedIndexChanged
        ' Lime marks filters that changed since the last query; the flag keeps the values set
        ' during Load from doing this.
        If frmLoaded Then btnSubmit.BackColor = Color.Lime
    End Sub

    Private Sub cmb_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFacility.SelectedIndexChanged, btnSubmit.Click, btnRefresh.Click
        btnSubmit.BackColor = SystemColors.Control
        ' Each call is checked separately because loadDropdowns clears and then resets frmLoaded.
        If frmLoaded Then loadDropdowns()
        If frmLoaded Then loadData()
        If sender.name = "cmbFacility" Then writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles lblToday.DoubleClick
        btnSubmit.BackColor = SystemColors.Control
        dtFrom.Value = Today
        dtTo.Value = Today
        loadData()
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        btnSubmit.BackColor = Color.Lime
        LV1.Items.Clear()
    End Sub

    Private Sub loadData()
        If Not frmLoaded Then Exit Sub
        If cmbFacility.Text = "" Then Exit Sub

        ' These locals shadow the fields and controls of the same names, so the controls are
        ' reached through Me; the dates become strings here.
        Dim dtFrom As String = Me.dtFrom.Value
        Dim dtTo As String = Me.dtTo.Value
        Dim sEvent As String = Me.cmbEvent.Text
        Dim sCreated As String = Me.cmbCreated.Text

        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' Refresh paints LOADING before the queries run, because they hold the UI thread.
        Me.Refresh()

        LoadList.Clear()

        ' An empty array has an upper bound of -1, so the loop below makes no rows if it is not
        ' replaced.
        Dim itms(,) As String = New String(-1, -1) {}
        ' Only when both filters are All is the event summary used; any other filter uses the rack
        ' summary with both filters passed on.
        If sCreated = "All" And sEvent = "All" Then
            itms = belratoLoadActivityEventSummary(cmbFacility.Text, dtFrom, dtTo)
        Else
            itms = belratoLoadActivityRackSummary(cmbFacility.Text, sEvent, sCreated, dtFrom, dtTo)
        End If

        For i = 0 To UBound(itms)
            LoadItems(i, String.Format("{0} - {1}", dtFrom, dtTo), itms)
        Next


        'load by date in results and create (+breaks)
        Dim sDateFormat As String = "MM/dd/yyyy"
        Dim dates(,) As String = belratoLoadDistinctActivityDates(cmbFacility.Text, sEvent, sCreated, dtFrom, dtTo)
        ' The per-date breakdown is added when the range spans more than one date (upper bound
        ' above 0), or whenever a filter is set, even if the range has just one date.
        If UBound(dates) > 0 Or (sCreated <> "All" Or sEvent <> "All") Then
            For d As Integer = 0 To UBound(dates)
                If sCreated = "All" And sEvent = "All" Then
                    itms = belratoLoadActivityEventSummary(cmbFacility.Text, dates(d, 0), dates(d, 0))
                Else
                    itms = belratoLoadActivityRackSummary(cmbFacility.Text, sEvent, sCreated, dates(d, 0), dates(d, 0))
                End If
                ' An empty row separates each date's block from the one before it.
                LoadList.Add(New ListViewItem(""))
                For i = 0 To UBound(itms)
                    ' Each block label is the date reformatted, e.g. "3/5/24" becomes
                    ' "03/05/2024".
                    LoadItems(i, String.Format("{0}", CDate(dates(d, 0)).ToString(sDateFormat)), itms)
                Next
            Next
        End If

        ' Rows are built in LoadList and added in one AddRange, so the list view is filled once
        ' rather than row by row.
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        lblCount.Text = "LOADED"

        lblCSV.Enabled = True
    End Sub

    Private Sub LoadItems(idx As Integer, label As String, items(,) As String)

        Dim i As ListViewItem
        ' The first row of each result set is preceded by a label row carrying only the range or
        ' date text.
        If idx = 0 Then
            i = New ListViewItem(String.Format("{0}", label))
            i.ForeColor = Color.Black
            LoadList.Add(i)
        End If
        i = New ListViewItem(String.Format("{0}", items(idx, 0)))
        i.ForeColor = Color.Black
        With i
            .SubItems.Add(items(idx, 1))
            .SubItems.Add(items(idx, 2))
            .SubItems.Add(items(idx, 3))
            .SubItems.Add(items(idx, 4))
            .SubItems.Add(items(idx, 5))
            .SubItems.Add(items(idx, 6))
            .SubItems.Add(items(idx, 7))
            .SubItems.Add(items(idx, 8))
            .SubItems.Add(items(idx, 9))
            .SubItems.Add(items(idx, 10))
            .SubItems.Add(items(idx, 11))
            .SubItems.Add(items(idx, 12))
            .SubItems.Add(items(idx, 13))
            .SubItems.Add(items(idx, 14))
            .SubItems.Add(items(idx, 15))
            .SubItems.Add(items(idx, 16))
        End With

        LoadList.Add(i)
    End Sub

    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            ' The hit test is stored so the copy menu item can later find the cell under the
            ' right-click.
            Popup.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    Private Sub mnuCopyCell_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem IsNot Nothing Then
            ' The copied text ends in a space.
            System.Windows.Forms.Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub

    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count = 0 Then Exit Sub

        Dim sTitle As String = "BELRATO Activity Statistics Export"

        Dim sHeader As String = ""
        For i = 0 To LV1.Columns.Count - 1
            sHeader &= String.Format("{0}", LV1.Columns(i).Text)
            If i < LV1.Columns.Count - 1 Then sHeader &= ","
        Next

        ' Label and spacer rows have fewer subitems than columns; the Try below writes an empty
        ' string for their missing cells.
        Dim sItems(LV1.Items.Count - 1, LV1.Columns.Count) As String
        For i = 0 To LV1.Items.Count - 1
            For j = 0 To LV1.Columns.Count - 1
                Try
                    sItems(i, j) = LV1.Items.Item(i).SubItems(j).Text
                Catch ex As Exception
                    sItems(i, j) = ""
                End Try
            Next
        Next
        writeCSV(sTitle, sHeader, sItems, True)
        ' Export is disabled after one write and enabled again by the next loadData.
        lblCSV.Enabled = False
    End Sub

End Class
