''' <summary>
''' Shows the glass items whose IDs are in optList as rows in LV1, lets the user sort, inspect and
''' remove them, and writes them to an .asc file in a chosen folder. Nothing loads until Shown sets
''' frmLoaded. After that, loadData builds the rows from optList into LoadList, sorts LoadList by
''' the remembered column and copies it into LV1. Export and queueing read cells back from LV1 by
''' Col position, so Col must match the order in which loadData adds subitems. Queueing sets each
''' row's status, logs it and empties optList. The folder, reminder and sort settings are read and
''' saved through readReg/writeReg.
''' </summary>
Public Class frmBELRATO_OPT
    ''' <summary>
    ''' Cell positions in LV1. After Status the values count on from 2, so Br is 3, V1 to V6 are 14
    ''' to 19, and sqft is 22, giving 23 cells per row.
    ''' </summary>
    Enum Col
        glassID = 0
        Serial = 1
        Status = 2
        Br
        Items
        Item
        Qty
        QtyI
        Ord
        Due
        Note
        Norrevo
        Glass
        Shape
        V1
        V2
        V3
        V4
        V5
        V6
        Proc
        Edge
        sqft
    End Enum
    ''' <summary>
    ''' Load work waits for this flag, so loadData does nothing until the form is shown and the
    ''' folder check has run.
    ''' </summary>
    Private frmLoaded As Boolean
    ''' <summary>
    ''' Holds the rows in sorted order; sortColumn reorders it and colorEveryOther copies it into
    ''' LV1.
    ''' </summary>
    Private LoadList As New List(Of ListViewItem)
    Private LastFolder As String
    Private facility As String
    ''' <summary>
    ''' Glass IDs to list; delete, empty and queue all change it.
    ''' </summary>
    Public optList As New List(Of String)

    Private Sub frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ActiveControl, True, True, True, True)
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub frm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If Dev Then BackColor = DevColor
        Try
            ' The reads share one empty Catch, so if one read fails, the reads after it are
            ' skipped and those fields keep their declared values (lastCol 0, asc 1).
            LastFolder = readReg("OPT_FOLDER", "")
            txtFolder.Text = LastFolder
            ckRemind.Checked = readReg("BELRATO_REMIND%", "TRUE")
            facility = readReg("QE_OUTPUT2_LOCT", "")
            lastCol = readReg("BELRATO_LASTCOL_OPT", 0)
            asc = readReg("BELRATO_ASC_OPT", 1)
        Catch ex As Exception

        End Try
        ' An ImageList with images 25 pixels high makes every row at least that tall.
        setLV_row_Height(LV1, 25)
    End Sub
    Private Sub frm_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        frmLoaded = True
        If Not IO.Directory.Exists(txtFolder.Text) Then
            MsgBox("Select a destination folder for export ", MsgBoxStyle.Critical, "Attention")
            SelectFolder()
        End If
        loadData()
    End Sub
    Private Sub me_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        writeReg("OPT_FOLDER", txtFolder.Text)
        writeReg("BELRATO_REMIND%", ckRemind.Checked)
        writeReg("BELRATO_LASTCOL_OPT", lastCol)
        writeReg("BELRATO_ASC_OPT", asc)

    End Sub
    ''' <summary>
    ''' Despite its name, this handles only btnRefresh.Click.
    ''' </summary>
    Private Sub cmb_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        loadData()
    End Sub

    Private Sub LV1_DoubleClick(sender As Object, e As System.EventArgs) Handles LV1.DoubleClick
        If LV1.SelectedItems.Count > 0 Then
            ' Tag holds the glass ID (field 0); the dialog is shown modally and disposed when it
            ' closes.
            frmGlassDetail.thisItem = LV1.SelectedItems(0).Tag
            frmGlassDetail.ShowDialog()
            frmGlassDetail.Dispose()
        End If
    End Sub
    Private Function pad(ByVal val As String) As String
        Dim myVal As String = "00" & val
        Return _Right(myVal, 2)
    End Function

    Private Sub loadData()
        If Not frmLoaded Then Return
        LV1.Items.Clear()
        lblCount.Text = "LOADING"
        ' Refresh paints "LOADING" before the loop, which runs on the UI thread.
        Me.Refresh()
        Dim rowCount As Integer
        Dim totalPrice As Double
        Dim tempList As New List(Of ListViewItem)
        Dim dateFormat As String = "MM/dd"

        ' Each ID is fetched as a field array. The item text (glassID column) is field 5, Tag is
        ' field 0, and the Glass column is field 16, the field ValidateExport compares.
        For i As Integer = 0 To optList.Count - 1
            Dim a() As String = belratoGetGlassItem(optList(i))
            Dim newItem As New ListViewItem(a(5))
            With newItem
                .Tag = a(0)
                .SubItems.Add(a(6))
                .SubItems.Add(belratoStatus_ToString(a(4)))
                .SubItems.Add(a(2))             'branch
                .SubItems.Add(a(7))
                .SubItems.Add(a(8))
                .SubItems.Add(a(9))
                .SubItems.Add(a(10))
                ' Dates show only month and day, which is why the sort works correctly only within
                ' one year.
                .SubItems.Add(CDate_(a(14), dateFormat))
                .SubItems.Add(CDate_(a(15), dateFormat))
                .SubItems.Add(a(12))
                .SubItems.Add(a(13))
                .SubItems.Add(a(16))
                .SubItems.Add(a(23))
                .SubItems.Add(Frac(a(17)))
                .SubItems.Add(Frac(a(18)))
                .SubItems.Add(Frac(a(19)))
                .SubItems.Add(Frac(a(20)))
                .SubItems.Add(Frac(a(21)))
                .SubItems.Add(Frac(a(22)))
                .SubItems.Add(a(24))
                .SubItems.Add(a(25))
                .SubItems.Add(a(26))
                rowCount += 1
                ' The label named for sqft sums field 26 of every row, e.g. 10.5 and 4.25 give
                ' 14.75.
                totalPrice += dbl(a(26))
            End With
            tempList.Add(newItem)
        Next

        ' Rows are built in tempList first, so an exception in the loop leaves LoadList as it was.
        LoadList.Clear()
        LoadList.AddRange(tempList)

        lblT.Text = rowCount
        lblSqft.Text = Math.Round(totalPrice, 2)
        ' toggle False reapplies the stored direction without flipping it and redraws the header
        ' marker.
        sortColumn(lastCol, False)
        colorEveryOther()
        lblCount.Text = "LOADED"
        ' Runs last because it reads LV1, which colorEveryOther has just refilled.
        ValidateExport()
    End Sub
    ''' <summary>
    ''' Fetches each row again by its Tag and compares field 16 with the first non-empty value. At
    ''' the first mismatch it writes, e.g., "Glass B is not the same as the first, A" and stops. It
    ''' only warns and does not block export.
    ''' </summary>
    Private Sub ValidateExport()
        lblSame.Text = ""
        Dim a As String = ""
        For i As Integer = 0 To LV1.Items.Count - 1
            Dim x() As String = belratoGetGlassItem(LV1.Items(i).Tag)
            If a = "" Then
                a = x(16)
            ElseIf x(16) <> a Then
                lblSame.Text = $"Glass {x(16)} is not the same as the first, {a}"
                Exit For
            End If
        Next
    End Sub
    Private Sub setLV_row_Height(ByRef lv As ListView, ByVal ht As Integer)
        Dim imgList As New ImageList
        imgList.ImageSize = New Size(1, ht)
        lv.SmallImageList = imgList
    End Sub

    ''' <summary>
    ''' asc is 1 for ascending and -1 for descending; both values are saved on close.
    ''' </summary>
    Dim lastCol As Integer = 0
    Dim asc As Integer = 1
    ''' <summary>
    ''' Refills LV1 from LoadList in its current order and makes each row's subitems use the item's
    ''' style.
    ''' </summary>
    Private Sub colorEveryOther()
        LV1.Items.Clear()
        LV1.Items.AddRange(LoadList.ToArray)
        For i As Integer = 0 To LV1.Items.Count - 1
            LV1.Items(i).UseItemStyleForSubItems = True
        Next
    End Sub
    Private Sub listView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV1.ColumnClick
        sortColumn(e.Column, True)
        colorEveryOther()
    End Sub
    ''' <summary>
    ''' Clicking the sorted column again with toggle flips asc, e.g. from 1 to -1, and the header
    ''' gets "^ ". Clicking another column strips the old column's marker and resets asc to 1, shown
    ''' as "v ".
    ''' </summary>
    Private Sub sortColumn(ByVal column As Integer, ByVal toggle As Boolean)
        Dim mDown As String = "^ "
        Dim mUp As String = "v "

        If lastCol = column Then
            LV1.Columns(column).Text = LV1.Columns(column).Text.Replace(mDown, "").Replace(mUp, "")
            If toggle Then asc *= -1
        Else
            LV1.Columns(lastCol).Text = LV1.Columns(lastCol).Text.Replace(mDown, "").Replace(mUp, "")
            If toggle Then asc = 1
        End If

        If asc > 0 Then LV1.Columns(column).Text = mUp & LV1.Columns(column).Text
        If asc < 0 Then LV1.Columns(column).Text = mDown & LV1.Columns(column).Text

        ' Selection sort. Strict comparisons keep the earliest of equal rows, so ties stay in their
        ' previous order. Number and size columns compare by value, others as text; MM/dd dates
        ' sort correctly only within one year.
        Dim intItemNumber As Integer = LoadList.Count
        ' Each pass takes the extreme row of those left and removes it from LoadList, so LoadList
        ' is empty when the array is full. For n rows this is n passes and about n²/2 comparisons.
        ' An empty LoadList gives an empty array.
        Dim listViewItemArray(intItemNumber - 1) As ListViewItem
        For i As Integer = 0 To intItemNumber - 1
            Dim intSmallestItemIndex As Integer = 0
            Dim intListViewNumber As Integer = LoadList.Count
            For j As Integer = 1 To intListViewNumber - 1
                ' Any value other than 1 falls to the else branch and picks the largest row.
                If asc = 1 Then
                    If compareCells(column, LoadList.Item(j).SubItems.Item(column).Text, LoadList.Item(intSmallestItemIndex).SubItems.Item(column).Text) < 0 Then
                        intSmallestItemIndex = j
                    End If
                Else
                    If compareCells(column, LoadList.Item(j).SubItems.Item(column).Text, LoadList.Item(intSmallestItemIndex).SubItems.Item(column).Text) > 0 Then
                        intSmallestItemIndex = j
                    End If
                End If
            Next
            listViewItemArray(i) = LoadList.Item(intSmallestItemIndex)
            ' ListViewItem keeps reference equality, so Remove takes out this exact row even when
            ' another row has the same text.
            LoadList.Remove(listViewItemArray(i))
        Next
        LoadList.Clear()
        LoadList.AddRange(listViewItemArray)
        lastCol = column
    End Sub
    Private Function compareCells(column As Integer, a As String, b As String) As Integer
        ' V1 to V6 (14 to 19) compare through Decm. Serial, Items to QtyI (4 to 7) and sqft
        ' compare through CompareCellValues. Every other column uses String.CompareTo, which is
        ' culture-sensitive.
        If column >= Col.V1 And column <= Col.V6 Then Return Decm(a).CompareTo(Decm(b))
        If Not (column = Col.Serial Or (column >= Col.Items And column <= Col.QtyI) Or column = Col.sqft) Then Return a.CompareTo(b)
        Return CompareCellValues(a, b, False)
    End Function

    Private Sub LV1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LV1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then Popup.Show(sender, e.Location)
    End Sub


    ''' <summary>
    ''' For each selected row, only the first matching ID in optList is removed. If an ID appears
    ''' twice but only one of its rows is selected, one copy remains after the reload.
    ''' </summary>
    Private Sub mnuDelete_Click(sender As System.Object, e As System.EventArgs) Handles mnuDelete.Click
        If LV1.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to Delete all Selected from OPT", MsgBoxStyle.YesNo, "DELETE") = MsgBoxResult.Yes Then
                For i As Integer = 0 To LV1.SelectedItems.Count - 1
                    For j As Integer = 0 To optList.Count - 1
                        If LV1.SelectedItems(i).Tag = optList(j) Then
                            optList.RemoveAt(j)
                            Exit For
                        End If
                    Next
                Next
                loadData()
            End If
        End If
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        openLink(Chr(34) & txtFolder.Text & Chr(34))
    End Sub

    Private Sub txtFolder_DoubleClick(sender As Object, e As EventArgs) Handles lblFolder.DoubleClick, txtFolder.DoubleClick
        SelectFolder()
    End Sub
    Private Sub txtFolder_TextChanged(sender As Object, e As EventArgs) Handles txtFolder.TextChanged
        ' Create stays enabled only while the text names an existing directory.
        btnCreate.Enabled = IO.Directory.Exists(txtFolder.Text)
    End Sub
    Sub SelectFolder()
        Dim FBD As New FolderBrowserDialog
        ' With no saved folder, the dialog starts in the user's Personal folder.
        If LastFolder = "" Then LastFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        FBD.SelectedPath = LastFolder
        FBD.Description = "Select Folder to Create Export"
        FBD.ShowNewFolderButton = True
        If FBD.ShowDialog = Windows.Forms.DialogResult.OK Then
            LastFolder = FBD.SelectedPath
            txtFolder.Text = LastFolder
        End If
    End Sub
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        If LoadList.Count = 0 Then
            MsgBox("No glass to generate outputs for", MsgBoxStyle.Critical, "Attention")
            Exit Sub
        End If
        If Not IO.Directory.Exists(txtFolder.Text) Then
            MsgBox("Select a destination folder for documents", MsgBoxStyle.Critical, "Attention")
            ' Returns even if a folder was chosen, so the user must click Create again.
            SelectFolder()
            Exit Sub
        ElseIf txtFile.Text.Trim = "" Then
            MsgBox("Enter a file name for this document", MsgBoxStyle.Critical, "Attention")
            txtFile.Focus()
            Exit Sub
        ElseIf invalidFileName(txtFile.Text.Trim) Then
            MsgBox("Invalid character in file name", MsgBoxStyle.Critical, "Attention")
            txtFile.Focus()
            Exit Sub
        End If
        generateOpt()
        openLink(String.Format("{0}{1}{2}", Chr(34), txtFolder.Text, Chr(34)))
        ' Queue and Print become available only after a file has been written.
        btnQueue.Enabled = True
        btnPrint.Enabled = True
    End Sub
    ''' <summary>
    ''' Values come from the displayed cell text. Dates are MM/dd, sizes are Frac output, and the
    ''' branch goes through branch_toString. The row number i + 1 is the 1-based position in the
    ''' current sort order.
    ''' </summary>
    Private Sub generateOpt()
        Dim optFile As New OptimaFile
        For i As Integer = 0 To LV1.Items.Count - 1
            Dim serial As String = LV1.Items(i).SubItems(Col.Serial).Text
            Dim sqitems As String = LV1.Items(i).SubItems(Col.Items).Text
            Dim sqitem As String = LV1.Items(i).SubItems(Col.Item).Text
            Dim branch As String = branch_toString(LV1.Items(i).SubItems(Col.Br).Text)
            Dim note As String = LV1.Items(i).SubItems(Col.Note).Text
            Dim sqDF As String = LV1.Items(i).SubItems(Col.Norrevo).Text
            Dim sqOrd As String = LV1.Items(i).SubItems(Col.Ord).Text
            Dim sqDue As String = LV1.Items(i).SubItems(Col.Due).Text
            Dim sqitemQty As String = LV1.Items(i).SubItems(Col.Qty).Text
            Dim qtyItem As String = LV1.Items(i).SubItems(Col.QtyI).Text
            Dim glass As String = LV1.Items(i).SubItems(Col.Glass).Text

            Dim v1 As String = LV1.Items(i).SubItems(Col.V1).Text
            Dim v2 As String = LV1.Items(i).SubItems(Col.V2).Text
            Dim v3 As String = LV1.Items(i).SubItems(Col.V3).Text
            Dim v4 As String = LV1.Items(i).SubItems(Col.V4).Text
            Dim v5 As String = LV1.Items(i).SubItems(Col.V5).Text
            Dim v6 As String = LV1.Items(i).SubItems(Col.V6).Text

            Dim shape As String = LV1.Items(i).SubItems(Col.Shape).Text
            Dim proc As String = LV1.Items(i).SubItems(Col.Proc).Text
            Dim edge As String = LV1.Items(i).SubItems(Col.Edge).Text
            Dim glassId As String = LV1.Items(i).SubItems(Col.glassID).Text

            Dim row As New RowFile(serial, sqitems, sqitem, branch, note, sqDF, sqOrd, sqDue, sqitemQty, qtyItem, glass, v1, v2, v3, v4, v5, v6, shape, proc, edge, glassId, i + 1)
            optFile.Rows.Add(row)
        Next
        ' Build runs before ASCISTRING is read. The file is named folder/name.asc, written as
        ' ASCII, and overwritten if it exists.
        optFile.Build(txtFile.Text)
        Dim fullPath As String = String.Format("{0}/{1}.asc", txtFolder.Text, txtFile.Text)
        My.Computer.FileSystem.WriteAllText(fullPath, optFile.ASCISTRING, False, System.Text.Encoding.ASCII)
    End Sub

    ''' <summary>
    ''' Clears the list and closes without changing any status or writing a log.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnEmpty.Click, mnuEmptyTable.Click
        txtPer.Text = 0
        txtFile.Text = ""
        optList.Clear()
        Me.Close()
    End Sub

    Private Sub btnQueue_Click(sender As Object, e As EventArgs) Handles btnQueue.Click
        ' With the reminder on, a zero yield is refused. A yield above 0 but below 55 asks for
        ' confirmation. Any positive yield is logged with the facility, file name, sqft total and
        ' row count. With the reminder off, a zero or negative yield skips the log but still
        ' queues.
        If ckRemind.Checked AndAlso dbl(txtPer.Text) = 0 Then
            MsgBox("Efficiency Yield not Entered.", MsgBoxStyle.Critical)

            Return
        ElseIf dbl(txtPer.Text) > 0 Then
            If dbl(txtPer.Text) < 55 Then
                If MsgBox("Efficiency Yield Below 55%. OK to continue ?", vbOKCancel, "Continue ?") = vbCancel Then
                    Return
                End If
            End If
            logBELRATOOpt(facility, txtFile.Text, dbl(txtPer.Text), dbl(lblSqft.Text), CInt(dbl(lblT.Text)))
        End If
        If LV1.Items.Count > 0 Then
            For i As Integer = 0 To LV1.Items.Count - 1
                ' Each row gets status 2 and a "Queued" scan entry carrying its glass ID and the
                ' file name.
                belratoSetStatus(LV1.Items(i).Tag, 2)
                logBELRATOScan(LV1.Items(i).Tag, "Queued", $"GID:{LV1.Items(i).SubItems(Col.glassID).Text} OptFile:{txtFile.Text}")
            Next
        End If
        txtFile.Text = ""
        optList.Clear()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks each row as printed with "Y", logs the print under MyUser(3) and builds one label file
    ''' from all IDs. The file opens only if a path comes back, and the button is then disabled so
    ''' labels print once per export.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim BELRATO_LBs As New List(Of String)
        If LV1.Items.Count > 0 Then
            For i As Integer = 0 To LV1.Items.Count - 1
                Dim GlassID As String = LV1.Items(i).Tag
                BELRATO_LBs.Add(GlassID)
                dbConfigUpdatePrintedBELRATO(GlassID, "Y")
                Dim sby As String = MyUser(3)
                logBELRATOScan(GlassID, "Print", sby, "BELRATO Label", "")
            Next
        End If
        If BELRATO_LBs.Count > 0 Then
            Dim myfile As String = Create_BELRATO_Labels(BELRATO_LBs.ToArray)
            If myfile <> "" Then openLink(myfile)
            btnPrint.Enabled = False
        End If
    End Sub


End Class
