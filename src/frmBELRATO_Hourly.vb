' Shows hourly activity summaries for one facility on one day, either for one event or for every
' event in the list, and can export the shown rows to CSV. On load it takes a date and event
' passed in through shared variables, clearing them so each handoff is used once, and restores the
' facility with readReg. It then fills the user filter for that facility and date. Changing a
' filter turns Submit lime to show the list is stale until Submit or Refresh runs loadData.
' loadData gathers rows in LoadList through LoadItems, then puts them all into LV1 at once.
Imports System.ComponentModel

Public Class frmBELRATO_Hourly

    Enum Col
        _event
        lites
        sqft
        inches
        weight
    End Enum

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, wrapping at the end, and the key press
    ''' is suppressed so it does nothing else.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' frmLoaded stays False during Load, so change events raised while the controls are set up
    ''' neither turn Submit lime nor let loadData run.
    ''' </summary>
    Dim frmLoaded As Boolean
    Dim belratoItems(,) As String
    Dim dt1 As String
    Dim sEvent As String
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        frmLoaded = False
        If Dev Then Me.BackColor = DevColor

        ' The handed-over date and event are cleared after reading, so a later open without a
        ' handoff falls back to the computed default date and "All".
        dt1 = frmBELRATO_Events_dt1
        frmBELRATO_Events_dt1 = ""
        sEvent = frmBELRATO_Events_sEvent
        frmBELRATO_Events_sEvent = ""
        If dt1 <> "" Then
            dtFrom.Value = CDate_(dt1, "M/d/yy")
        Else
            dtFrom.Value = mEtaCalculation.calculateDaysBefore(0, Today, "")
        End If
        With cmbFacility
            Try
                .Text = readReg("QE_OUTPUT2_LOCT", "")

                If sEvent <> "" Then
                    cmbEvent.Text = sEvent
                Else
                    cmbEvent.Text = "All"
                End If
                ' This runs after the facility and date are set because loadDropdowns queries with
                ' both.
                loadDropdowns()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' This is set after loadDropdowns, which would otherwise put back the empty text the
            ' combo had before the list was rebuilt.
            cmbCreated.Text = "All"
        End With
        frmLoaded = True
    End Sub

    Private Sub loadDropdowns()
        ' The same date is passed as both ends of the range. A Nothing result leaves the current
        ' user list unchanged.
        Dim belratoItems(,) As String = belratoLoadDistinctActivityUsers(cmbFacility.Text, dtFrom.Value, dtFrom.Value)
        If belratoItems Is Nothing Then
            Exit Sub
        End If

        ' The previous text is put back after the list is rebuilt.
        Dim lastcbo As String = cmbCreated.Text
        With cmbCreated
            .Items.Clear()
            .Items.Add("All")
            For i As Integer = 0 To belratoItems.GetUpperBound(0)
                ' Only the first column of each returned row is used, and Nothing entries are
                ' skipped.
                If belratoItems(i, 0) Is Nothing = False Then .Items.Add(belratoItems(i, 0))

            Next
            .Text = lastcbo
        End With
    End Sub
    ''' <summary>
    ''' If an event was handed over, data loads at once and Submit is shown as up to date.
    ''' </summary>
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmLoaded = True
        btnSubmit.BackColor = Color.Lime
        If sEvent <> "" Then
            btnSubmit.BackColor = SystemColors.Control
            loadData()
        End If
    End Sub

    Private Sub me_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)
    End Sub

    ''' <summary>
    ''' One handler covers the event, date and user filters, and it only marks Submit stale after
    ''' loading is finished.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEvent.SelectedIndexChanged, dtFrom.ValueChanged, cmbCreated.SelectedIndexChanged
        If frmLoaded Then btnSubmit.BackColor = Color.Lime
    End Sub

    Private Sub cmbFacility_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged
        loadDropdowns()

        ' The sender's name is read late-bound, and the facility is saved only when this combo
        ' raised the event.
        If sender.name = "cmbFacility" Then writeReg("QE_OUTPUT2_LOCT", cmbFacility.Text)

    End Sub

    ''' <summary>
    ''' Users reload when the date picker's drop-down closes, not on every value change.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.CloseUp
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
        If Not frmLoaded Then Exit Sub
        If cmbFacility.Text = "" Then
            Exit Sub
        End If
        ' Both ends use the same date, so the query covers one day.
        Dim dt1 As String = dtFrom.Value
        Dim dt2 As String = dtFrom.Value
        Dim sEvent As String = cmbEvent.Text
        Dim sCreated As String = cmbCreated.Text
        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' The repaint makes "LOADING" visible before the queries block the UI thread.
        Refresh()

        LoadList.Clear()
        Dim items2(-1, -1) As String

        Dim title As String = "MM/dd/yyyy"
        If sEvent = "All" Then
            ' Starts at index 1, so the first cmbEvent item is not queried. Each event that
            ' returns rows gets a blank separator row and then its own group.
            For i As Integer = 1 To cmbEvent.Items.Count - 1
                items2 = belratoLoadActivityHourlySummary(cmbFacility.Text, cmbEvent.Items(i), cmbCreated.Text, dt1, dt2)
                If items2.Length > 0 Then
                    LoadList.Add(New ListViewItem(("")))

                    For ii As Integer = 0 To items2.GetUpperBound(0)
                        LoadItems(ii, String.Format("{0}", cmbEvent.Items(i)), items2)
                    Next

                End If
            Next
        ElseIf sEvent <> "All" Then
            items2 = belratoLoadActivityHourlySummary(cmbFacility.Text, cmbEvent.Text, cmbCreated.Text, dt1, dt2)


            If items2.Length > 0 Then
                LoadList.Add(New ListViewItem(("")))

                For i As Integer = 0 To items2.GetUpperBound(0)
                    LoadItems(i, String.Format("{0}", cmbEvent.Text), items2)
                Next

            End If
        End If

        LV1.Items.Clear()
        ' Adding all rows in one call avoids filling the list one item at a time.
        LV1.Items.AddRange(LoadList.ToArray())

        lblCount.Text = "LOADED"
        lblCSV.Enabled = True
    End Sub

    ''' <summary>
    ''' For the first row of a group (idx 0), a header row holding the label is added first. Column
    ''' 0 is converted to an integer hour, and columns 1 to 4 become the sub-items.
    ''' </summary>
    Private Sub LoadItems(ByVal idx As Integer, ByVal label As String, ByVal items(,) As String)
        If idx = 0 Then
            Dim lvi0 As New ListViewItem(($"{label}"))
            lvi0.ForeColor = Color.Black
            LoadList.Add(lvi0)
        End If

        Dim val As Integer = items(idx, 0)
        Dim val2 As Integer = val + 1
        Dim lvi As New ListViewItem(($"{AmPm(val)} - {AmPm(val2)} "))
        lvi.ForeColor = Color.Black

        With lvi
            .SubItems.Add(items(idx, 1))
            .SubItems.Add(items(idx, 2))
            .SubItems.Add(items(idx, 3))
            .SubItems.Add(items(idx, 4))
        End With
        LoadList.Add(lvi)
    End Sub

    ''' <summary>
    ''' Converts an hour count to a 12-hour label: 0 gives "12 AM", 13 gives "1 PM", and 24 (the end
    ''' of hour 23) gives "12 AM" because 24 Mod 24 is 0.
    ''' </summary>
    Private Function AmPm(i As Integer) As String
        Dim hr12 As Integer = i Mod 12
        If hr12 = 0 Then hr12 = 12
        Return If(i Mod 24 >= 12, $"{hr12} PM", $"{hr12} AM")

    End Function

    ''' <summary>
    ''' LoadList stages rows for LV1. hit holds the last right-click hit test for the copy menu.
    ''' </summary>
    Dim LoadList As New List(Of ListViewItem)
    Dim hit As ListViewHitTestInfo
    Private Sub LV1_MouseDown(sender As Object, e As MouseEventArgs) Handles LV1.MouseDown
        If e.Button = MouseButtons.Right Then
            hit = LV1.HitTest(e.Location)
            Popup.Show(sender, e.Location)
        End If
    End Sub

    Private Sub mnuCopyCell_Click(sender As Object, e As EventArgs) Handles mnuCopyCell.Click
        If hit.SubItem IsNot Nothing Then
            ' The copied text has a trailing space appended.
            Clipboard.SetText($"{hit.SubItem.Text} ")
            If ProgrammerMe() Then MsgBox(hit.SubItem.Text)
        End If
    End Sub

    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If LV1.Items.Count > 0 Then
            Dim title As String = "BELRATO Hourly Statistics Export"
            Dim cols As String = ""
            Dim cnt As Integer


            ' The header line joins the column captions with commas.
            For cnt = 0 To LV1.Columns.Count - 1
                cols += $"{LV1.Columns(cnt).Text}"
                If cnt < LV1.Columns.Count - 1 Then
                    cols += ","
                End If
            Next

            Dim items(LV1.Items.Count - 1, LV1.Columns.Count) As String
            For i As Integer = 0 To LV1.Items.Count - 1
                For ii As Integer = 0 To LV1.Columns.Count - 1
                    Try
                        ' Separator and header rows have fewer sub-items. The out-of-range access
                        ' is caught, and the cell is left as an empty string.
                        items(i, ii) = LV1.Items(i).SubItems(ii).Text
                    Catch ex As Exception
                        items(i, ii) = ""
                    End Try
                Next
            Next
            writeCSV(title, cols, items, True)
            ' Export stays disabled until the next loadData enables it again.
            lblCSV.Enabled = False
        End If
    End Sub
End Class
