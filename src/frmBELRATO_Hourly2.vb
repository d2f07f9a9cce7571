' Builds an hourly report of per-user statistics for one facility and one day, either for a single
' event or for every event in the event combo. On load it takes a date and an event handed over
' through mBELRATO fields, clears those fields, and restores the facility from the registry. Shown
' then loads at once if an event was passed in. loadData gets a two-dimensional string array for
' each event and hands it to LoadItems one row at a time. LoadItems collects rows and hourly
' subtotal rows in LoadList, and the finished list goes into LV1 in one AddRange. The submit
' button turns lime whenever the inputs change, to show the list no longer matches them.
Imports System.ComponentModel
Public Class frmBELRATO_Hourly2
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control. SuppressKeyPress keeps the key from also
            ' reaching the focused control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' frmLoaded stays False while Load sets the control values. Those settings raise change
    ''' events, and without this flag they would turn the button lime or start a load too early.
    ''' </summary>
    Private frmLoaded As Boolean
    Private belratoItems As String(,)
    Private dt1 As String
    Private sEvent As String
    Private LoadList As New List(Of ListViewItem)
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.frmLoaded = False
        If mDataSQL.Dev Then Me.BackColor = mDataSQL.DevColor

        'check for passed values from another form
        Me.dt1 = mBELRATO.frmBELRATO_Events_dt1
        ' Each handed-over value is cleared once it has been read, so a later opening of this form
        ' with no caller starts without them.
        mBELRATO.frmBELRATO_Events_dt1 = ""
        Me.sEvent = mBELRATO.frmBELRATO_Events_sEvent
        mBELRATO.frmBELRATO_Events_sEvent = ""

        If Me.dt1 <> "" Then
            Me.dtFrom.Value = CDate(mGlobal.CDate_(Me.dt1, "M/d/yy"))
        Else
            Me.dtFrom.Value = CDate(mEtaCalculation.calculateDaysBefore(0, CStr(Today), ""))
        End If

        'locations
        Try
            ' Any exception while setting the combo text is swallowed, so Load still goes on to
            ' set frmLoaded.
            Me.cmbFacility.Text = mGlobal.readReg("QE_OUTPUT2_LOCT", "")
            If Me.sEvent <> "" Then
                Me.cmbEvent.Text = Me.sEvent
            Else
                Me.cmbEvent.Text = "All"
            End If
        Catch ex As Exception

        End Try
        Me.frmLoaded = True
    End Sub
    Private Sub frm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.frmLoaded = True
        Me.btnSubmit.BackColor = Color.Lime
        ' When an event was passed in, the data loads at once and the button shows the list as
        ' current.
        If Me.sEvent <> "" Then
            Me.btnSubmit.BackColor = SystemColors.Control
            Me.loadData()
        End If
    End Sub
    Private Sub me_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        mGlobal.writeReg("QE_OUTPUT2_LOCT", Me.cmbFacility.Text)
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEvent.SelectedIndexChanged, dtFrom.ValueChanged
        If Me.frmLoaded Then
            Me.btnSubmit.BackColor = Color.Lime
        End If
    End Sub
    Private Sub cmbFacility_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFacility.SelectedIndexChanged
        ' sender.name is late bound, so this only works for senders that have a Name member.
        If sender.name = "cmbFacility" Then
            mGlobal.writeReg("QE_OUTPUT2_LOCT", Me.cmbFacility.Text)
        End If
    End Sub
    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles btnRefresh.Click, btnSubmit.Click
        Me.btnSubmit.BackColor = SystemColors.Control
        Me.loadData()
    End Sub
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Me.btnSubmit.BackColor = Color.Lime
        Me.LV1.Items.Clear()
    End Sub
    Private Sub loadData()
        If Me.frmLoaded = False Then Exit Sub
        If Me.cmbFacility.Text = "" Then Exit Sub

        ' Both dates come from the same picker, so the query covers a single day.
        Dim dt1 As String = CStr(Me.dtFrom.Value)
        Dim dt2 As String = CStr(Me.dtFrom.Value)
        Dim sEvent As String = Me.cmbEvent.Text

        Me.LV1.Items.Clear()
        Me.lblCount.Text = "LOADING"
        Me.Refresh()

        ' LoadList is rebuilt on every load and given to the ListView in one call, not row by row.
        Me.LoadList.Clear()
        Dim qArray As String(,) = New String(-1, -1) {}

        Dim dtFormat As String = "MM/dd/yyyy"

        Dim spHour As Integer
        If Me.cmbEvent.Text = "All" Then
            'use this if you want the data in order of the combo
            For x As Integer = 1 To Me.cmbEvent.Items.Count - 1
                qArray = mDataSQL.belratoHourlyOperatorStatistics(Me.cmbFacility.Text, CStr(Me.cmbEvent.Items(x)), dt1, dt2)
                If qArray.Length > 0 Then
                    ' A blank row separates each event's block from the one before it.
                    Me.LoadList.Add(New ListViewItem(""))
                    ' UBound gives the last index of the first dimension, so this walks the result
                    ' rows. Column 0 holds the hour.
                    For qArrayCol As Integer = 0 To UBound(qArray)
                        ' CInt(True) is -1, so a nonzero value means this row has the same hour as
                        ' the previous row and its hour label is left blank. For hours 8, 8, 9 the
                        ' values are 0, -1 and 0. Row 0 always gets 0, even though spHour still
                        ' holds the last hour of the previous event.
                        Dim sameHour As Integer = If(qArrayCol = 0, 0, CInt(spHour = CDbl(qArray(qArrayCol, 0))))
                        Dim lastHour As Integer = 0
                        If qArrayCol + 1 <= UBound(qArray) Then
                            ' Nonzero when the next row has a different hour, which marks the end
                            ' of an hour group. For hours 8, 8, 9 the results are 0 and -1, and
                            ' the final row is forced to -1, so every block ends with a subtotal.
                            lastHour = CInt(qArray(qArrayCol, 0) <> qArray(qArrayCol + 1, 0))
                        Else
                            lastHour = -1
                        End If
                        Me.LoadItems(qArrayCol, String.Format("{0}", Me.cmbEvent.Items(x)), qArray, sameHour <> 0, lastHour <> 0)
                        ' The hour is kept for the next row's comparison.
                        spHour = CInt(qArray(qArrayCol, 0))
                    Next
                End If
            Next
        Else
            qArray = mDataSQL.belratoHourlyOperatorStatistics(Me.cmbFacility.Text, Me.cmbEvent.Text, dt1, dt2)
            If qArray.Length > 0 Then
                Me.LoadList.Add(New ListViewItem(""))
                For qArrayCol As Integer = 0 To UBound(qArray)
                    Dim sameHour As Integer = 0
                    If qArrayCol = 0 Then
                        sameHour = 0
                    Else
                        sameHour = CInt(spHour = CDbl(qArray(qArrayCol, 0)))
                    End If
                    Dim lastHour As Integer = 0
                    If qArrayCol + 1 <= UBound(qArray) Then
                        lastHour = CInt(qArray(qArrayCol, 0) <> qArray(qArrayCol + 1, 0))
                    Else
                        lastHour = -1
                    End If
                    Me.LoadItems(qArrayCol, String.Format("{0}", Me.cmbEvent.Text), qArray, sameHour <> 0, lastHour <> 0)
                    spHour = CInt(qArray(qArrayCol, 0))
                Next
            End If
        End If

        Me.LV1.Items.Clear()
        Me.LV1.Items.AddRange(Me.LoadList.ToArray())

        Me.lblCount.Text = "LOADED"
        Me.lblCSV.Enabled = True
    End Sub


    ''' <summary>
    ''' These are running sums of result columns 1 to 5 for the rows of the current hour. They are
    ''' zeroed after each subtotal row.
    ''' </summary>
    Private t1, t2, t3, t4, t5 As Single
    Private Sub LoadItems(ByVal idx As Integer, ByVal label As String, ByVal items As String(,), ByVal sameHour As Boolean, ByVal lastHour As Boolean)

        ' The first row of each result array is preceded by a row carrying the event label.
        If idx = 0 Then
            Dim lvi0 = New ListViewItem(String.Format("{0}", label))
            lvi0.ForeColor = Color.Black
            Me.LoadList.Add(lvi0)
        End If

        Dim hr1 As Integer = CInt(items(idx, 0))
        ' The end of the range is one hour later. For example, 23 gives 24, which AmPm shows as
        ' "12 AM".
        Dim hr2 As Integer = hr1 + 1
        Dim lvi As ListViewItem
        If sameHour Then
            lvi = New ListViewItem("")
        Else
            lvi = New ListViewItem(String.Format("{0} - {1} ", AmPm(hr1), AmPm(hr2)))
        End If
        Dim f As Font = lvi.Font
        lvi.Font = New Font(f, FontStyle.Regular)
        lvi.ForeColor = Color.Black

        With lvi
            ' Result columns 1 to 6 become the subitems after the hour text. Only columns 1 to 5
            ' are converted to numbers and summed.
            .SubItems.Add(items(idx, 1))
            .SubItems.Add(items(idx, 2))
            .SubItems.Add(items(idx, 3))
            .SubItems.Add(items(idx, 4))
            .SubItems.Add(items(idx, 5))
            .SubItems.Add(items(idx, 6))
            Me.t1 += CDbl(items(idx, 1))
            Me.t2 += CDbl(items(idx, 2))
            Me.t3 += CDbl(items(idx, 3))
            Me.t4 += CDbl(items(idx, 4))
            Me.t5 += CDbl(items(idx, 5))
        End With
        Me.LoadList.Add(lvi)

        ' At the end of an hour group a bold subtotal row is added, the sums are reset, and a
        ' blank spacer row follows.
        If lastHour Then
            lvi = New ListViewItem("")
            f = lvi.Font
            lvi.Font = New Font(f, FontStyle.Bold)
            lvi.ForeColor = Color.Black
            With lvi
                .SubItems.Add(CStr(Me.t1))
                .SubItems.Add(CStr(Me.t2))
                .SubItems.Add(CStr(Me.t3))
                .SubItems.Add(CStr(Me.t4))
                .SubItems.Add(CStr(Me.t5))
                .SubItems.Add("Hourly total all users")
            End With
            Me.LoadList.Add(lvi)
            Me.t1 = 0
            Me.t2 = 0
            Me.t3 = 0
            Me.t4 = 0
            Me.t5 = 0
            lvi = New ListViewItem("")
            Me.LoadList.Add(lvi)
        End If

    End Sub
    Private Function AmPm(ByVal hr As Integer) As String
        ' Hours 12 to 23 are PM: 0 and 24 show "12 AM", 12 shows "12 PM", 13 shows "1 PM".
        Dim h As Integer = hr Mod 24
        Dim h12 As Integer = If(h Mod 12 = 0, 12, h Mod 12)
        If h >= 12 Then Return String.Format("{0} PM", h12)
        Return String.Format("{0} AM", h12)
    End Function
    Private Sub LV1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The hit-test result is stored so the copy menu can find the cell under the
            ' right-click.
            Me.hit = Me.LV1.HitTest(e.Location)
            Me.Popup.Show(CType(sender, System.Windows.Forms.Control), e.Location)
        End If
    End Sub
    Private hit As ListViewHitTestInfo
    Private Sub mnuCopyCell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopyCell.Click
        ' SubItem is Nothing when the click was not on a cell, and then nothing is copied. The
        ' copied text gets a trailing space.
        If Not (hit.SubItem Is Nothing) Then
            Clipboard.SetText(String.Format("{0} ", hit.SubItem.Text))
            If mDataSQL.ProgrammerMe() Then Beep()
        End If
    End Sub
    Private Sub lblCSV_Click(sender As Object, e As EventArgs) Handles lblCSV.Click
        If Me.LV1.Items.Count > 0 Then
            Dim filename = String.Format("{0} Export", Me.Text)
            Dim cols = ""
            Dim colIdx = 0
            ' The header line is the column titles joined by commas.
            For c As Integer = 0 To Me.LV1.Columns.Count - 1
                cols &= String.Format("{0}", Me.LV1.Columns(c).Text)
                If c < Me.LV1.Columns.Count - 1 Then
                    cols &= ","
                End If
            Next
            Dim qArray(Me.LV1.Items.Count - 1, Me.LV1.Columns.Count) As String
            For row As Integer = 0 To Me.LV1.Items.Count - 1
                For colIdx = 0 To Me.LV1.Columns.Count - 1
                    Try
                        ' Rows with fewer subitems than columns, such as the blank separator rows,
                        ' give empty cells.
                        If Me.LV1.Items(row).SubItems.Count > colIdx Then
                            qArray(row, colIdx) = Me.LV1.Items(row).SubItems(colIdx).Text
                        Else
                            qArray(row, colIdx) = ""
                        End If
                    Catch ex As Exception
                        qArray(row, colIdx) = ""
                    End Try
                Next
            Next
            mGlobal.writeCSV(filename, cols, qArray, True, False)
            ' The label stays disabled after an export until the next load enables it again.
            Me.lblCSV.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The members follow the ListView column order: the hour text, then result columns 1 to 6.
    ''' </summary>
    Public Enum Col
        Hour
        lites04
        lites06
        lites08
        litesTot
        sqftTot
        user
    End Enum
End Class
