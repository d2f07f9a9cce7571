''' <summary>
''' Shows an order whose PO may duplicate an earlier one, lets the user print combined load sheets
''' for the earlier order's configurations and for the current orders, and accepts only a reason
''' containing "duplicate". Callers set dupePO, dupeSO, dupeCreated, dupeAmount and Orders before
''' showing the form, because Load reads them. Load fills dupeOrder and myCust, and both print
''' buttons rely on them. Continue stores dupeReason and clears mGlobal.dupeFlag. Cancel only closes
''' the form.
''' </summary>
Public Class frmDupePO
    Public dupePO, dupeSO, dupeCreated, dupeAmount As String
    Public Orders() As String
    ''' <summary>
    ''' Stays "" unless Continue is accepted, so callers can tell a confirmed duplicate from a
    ''' cancel.
    ''' </summary>
    Public dupeReason As String = ""
    Dim dupeOrder(,) As String
    Dim myCust() As String

    Private Sub frmDupePO_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblDupePOVal.Text = dupePO
        lblDupeSOVal.Text = dupeSO
        lblDupeCreatedDt.Text = dupeCreated
        lblDupeAmtVal.Text = dupeAmount
        ' Each row of dupeOrder is one configuration found for the earlier sales order, with
        ' columns read by fixed index.
        dupeOrder = mDataSQL.dbConfigFromSO(dupeSO)
        ' Column 4 of the first row is the customer key, so at least one row must come back.
        myCust = mDataSQL.dbCustomer(dupeOrder(0, 4))
        ' Orders must not be Nothing, or reading Length throws.
        If Orders.Length > 1 Then lblMultiConfig.Visible = True
    End Sub

    Private Sub btnLoadDupe_Click(sender As Object, e As EventArgs) Handles btnLoadDupe.Click
        '********************************************  ORIGINAL LOAD SHEET  *******************************************************

        Dim strFiles As String = ""
        ' The row count is the total element count divided by 100, which assumes 100 columns per
        ' row. For example, 300 elements gives rows 0 to 2.
        For i As Integer = 0 To ((dupeOrder.Length / 100) - 1)


            Dim mySo As String = dupeOrder(i, 0)
            Dim myCSO As String = dupeOrder(i, 14)
            Dim ord As String = CDate_(dupeOrder(i, 19), "M/d/yy")
            Dim BOM As mGlobal.qeBOM = mGlobal.loadBOM(dupeOrder(i, 0))
            Dim img As Bitmap = mGlobal.LoadImage(dupeOrder(i, 0))
            Dim iDraw As String = dupeOrder(i, 0)
            Dim iDWG As String = dupeOrder(i, 20)
            Dim iConfig As String = dupeOrder(i, 1) & " Custom Ordering : "
            Dim iLPrice As String = dbl(dupeOrder(i, 35))
            Dim iWic As String = dupeOrder(i, 38)
            Dim iCustPO As String = "(" & dupeOrder(i, 4) & ") " & dupeOrder(i, 30)
            Dim iContact As String = myCust(15)
            Dim iParts As String = dupeOrder(i, 5)
            Dim iHrs As String = dupeOrder(i, 6)
            Dim iStcCode As String = dupeOrder(i, 55)
            Dim iDepartment = dupeOrder(i, 95)
            Dim iCreatInit As String = dupeOrder(i, 11) & " / " & dupeOrder(i, 12)
            Dim iUnion As String = dupeOrder(i, 53)
            Dim pdfPath As String = mPdfCreate.CreateLoadSheet(mySo, myCSO, iCustPO, iParts, iHrs, ord, iDWG, iCreatInit, img, BOM, iConfig, iUnion, iContact, 1)
            ' Paths are joined with ";;", and a trailing ";;" is added after the loop. For
            ' example, paths a and b become "a;;b;;".
            If strFiles = "" Then
                strFiles = pdfPath
            Else
                strFiles += $";;{pdfPath}"
            End If
        Next
        strFiles &= ";;"
        openLink(mPdfCreate.combinePdfs(strFiles, "", "Load Sheets(Ordered)"))
    End Sub

    Private Sub btnLoadThis_Click(sender As Object, e As EventArgs) Handles btnLoadThis.Click
        '********************************************  CURRENT LOAD SHEET  *******************************************************

        Dim strFiles As String = ""
        ' Runs one dbConfig query for each order number in Orders.
        For i As Integer = 0 To UBound(Orders)
            Dim myOrder() As String = mDataSQL.dbConfig(Orders(i))
            Dim BOM As mGlobal.qeBOM = mGlobal.loadBOM(Orders(i))
            Dim img As Bitmap = mGlobal.LoadImage(Orders(i))
            Dim mySo As String = myOrder(0)
            Dim myCSO As String = myOrder(14)
            ' If column 15 is empty the sheet says "not ordered"; otherwise it shows column 19 as
            ' a date.
            Dim ord As String = IIf(myOrder(15) = "", "not ordered", CDate_(myOrder(19), "M/d/yy"))
            Dim iDWG As String = myOrder(20)
            Dim iConfig As String = myOrder(1) & " Custom Ordering : "
            Dim iLPrice As String = dbl(myOrder(35))
            Dim iWic As String = myOrder(38)
            Dim iCustPO As String = "(" & myOrder(4) & ") " & myOrder(30)
            ' The contact always comes from the earlier order's customer, not from this order.
            Dim iContact As String = myCust(15)
            Dim iParts As String = myOrder(5)
            Dim iHrs As String = myOrder(6)
            Dim iStcCode As String = myOrder(55)
            Dim iDepartment = myOrder(95)
            Dim iCreatInit As String = myOrder(11) & " / " & myOrder(12)
            Dim iUnion As String = myOrder(53)
            Dim pdfPath As String = mPdfCreate.CreateLoadSheet(mySo, myCSO, iCustPO, iParts, iHrs, ord, iDWG, iCreatInit, img, BOM, iConfig, iUnion, iContact, 1)
            If strFiles = "" Then
                strFiles = pdfPath
            Else
                strFiles += $";;{pdfPath}"
            End If
        Next
        strFiles &= ";;"
        openLink(mPdfCreate.combinePdfs(strFiles, "", "Load Sheets(Possible Duplicates)"))

    End Sub

    Private Sub txtReason_TextChanged(sender As Object, e As EventArgs) Handles txtReason.TextChanged
        ' Continue is enabled only while some reason text exists.
        If txtReason.Text <> "" Then btnContinue.Enabled = True Else btnContinue.Enabled = False

        Dim char_count As Single = txtReason.Text.Length
        ' The counter compares the length against 175 and turns red above 150. For example, 151
        ' characters shows "151/175" in red.
        lblCharCount.Text = $"{char_count}/175"
        If char_count > 150 Then
            lblCharCount.ForeColor = Color.Red
        Else
            lblCharCount.ForeColor = Color.Black
        End If
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        ' Upper-casing makes the check case-insensitive, so "Duplicate ok" passes but "dupe"
        ' fails.
        If Not txtReason.Text.ToUpper.Contains("DUPLICATE") Then
            MsgBox("Reason must contain the word ""Duplicate""", vbCritical)
        Else
            dupeReason = txtReason.Text
            mGlobal.dupeFlag = False
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing here leaves dupeReason empty and mGlobal.dupeFlag unchanged.
        Me.Close()
    End Sub
End Class
