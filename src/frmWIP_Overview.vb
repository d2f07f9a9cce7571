''' <summary>
''' Shows work-in-progress totals for one production location: open work orders in the pipeline and
''' work orders already built. On first show the last location is restored from the registry.
''' Choosing a location saves it and calls loadData, and so does the refresh button. loadData zeroes
''' every counter label through reset, fills woPL and woBL from the database, and adds each row into
''' labels by item-code prefix and by date. The two report buttons pass those same arrays to
''' ShowReport, so they show whatever the last load fetched.
''' </summary>
Public Class frmWIP_Overview
    Private Sub frmOverview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mDataSQL.Dev Then BackColor = mDataSQL.DevColor
        lblNote1.Text = "Built && Sent Yesterday Numbers are Items Processed Yesterday. If Monday, Numbers Include Friday && Weekend Production"
        ' The order date defaults to the result of calculateDaysAfter with an offset of 2 from
        ' today's date.
        dtOrder.Value = calculateDaysAfter(2, Today.ToShortDateString, "")
    End Sub

    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Restores the location saved by cmbLocation_SelectedIndexChanged. When none is stored,
        ' the user is prompted, and picking a location is what starts the first load.
        cmbLocation.Text = readReg("QEC_WIP_Loc", "")
        If cmbLocation.Text = "" Then
            MsgBox("Select production location")
            cmbLocation.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Column positions within each row of woPL and woBL. The 16 members must stay in the same
    ''' order as the columns the database functions return and as the 16 entries in the report
    ''' column lists.
    ''' </summary>
    Public Enum rpt
        serial
        item
        trnType
        bldAt
        ShpAt
        nsId
        nsName
        tStamp
        qty
        itmType
        qtyDone
        loc
        rack
        user
        due
        done
    End Enum

    Private Sub cmbLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLocation.SelectedIndexChanged
        writeReg("QEC_WIP_Loc", cmbLocation.Text)
        loadData()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        loadData()
    End Sub

    Private Function loc() As String
        ' The database queries receive only the first two characters of the location text, so an
        ' entry such as "AB Plant" queries "AB".
        loc = Strings.Left(cmbLocation.Text, 2)
    End Function

    ''' <summary>
    ''' Counters are labels whose Text is added to with +=, so loadData must call this first or each
    ''' refresh would add onto the previous totals. By suffix, pl is pipeline, pd is late, dt is due
    ''' today, by is built before today and bt is built today. By letter, C is row count, T is total
    ''' quantity, Q is ES, M is EM, A is WA, D is DF/DS/DC and S is KT.
    ''' </summary>
    Public Sub reset()
        '=============================================================================
        '   Work Pipeline
        wCpl.Text = 0 : wTpl.Text = 0 : wQpl.Text = 0 : wMpl.Text = 0
        wApl.Text = 0 : wDpl.Text = 0 : wSpl.Text = 0

        wCpd.Text = 0 : wTpd.Text = 0 : wQpd.Text = 0 : wMpd.Text = 0
        wApd.Text = 0 : wDpd.Text = 0 : wSpd.Text = 0

        wCdt.Text = 0 : wTdt.Text = 0 : wQdt.Text = 0 : wMdt.Text = 0
        wAdt.Text = 0 : wDdt.Text = 0 : wSdt.Text = 0

        '============================================================ Built
        wCby.Text = 0 : wTby.Text = 0 : wQby.Text = 0 : wMby.Text = 0
        wAby.Text = 0 : wDby.Text = 0 : wSby.Text = 0

        wCbt.Text = 0 : wTbt.Text = 0 : wQbt.Text = 0 : wMbt.Text = 0
        wAbt.Text = 0 : wDbt.Text = 0 : wSbt.Text = 0
        ' These split built quantity by how the due date compares with the done date: due earlier
        ' goes to BF, the same to TD, later to AH.
        lBFby.Text = 0 : lTDby.Text = 0 : lAHby.Text = 0
        lBFtd.Text = 0 : lTDtd.Text = 0 : lAHtd.Text = 0
    End Sub

    Public Sub loadData()
        reset()
        '=============================================================================
        '   Work Pipeline
        woPL = dbGetWIP_Pipeline(loc)
        ' UBound on a two-dimensional array gives the last row index of the first dimension.
        Dim uB As Integer = UBound(woPL)
        For X = 0 To uB
            ' Remaining quantity is ordered minus done, so qty 10 with qtyDone 4 adds 6. Adding a
            ' number to label text converts the text to a number, and the sum is stored back as
            ' text.
            Dim qty As Single = dbl(woPL(X, rpt.qty)) - dbl(woPL(X, rpt.qtyDone))
            ' Every row counts once, whatever its prefix.
            wCpl.Text += 1
            wTpl.Text += qty
            ' DF, DS and DC all add to the D label. Rows with other prefixes reach only the count
            ' and total.
            If woPL(X, rpt.item).StartsWith("ES") Then wQpl.Text += qty
            If woPL(X, rpt.item).StartsWith("EM") Then wMpl.Text += qty
            If woPL(X, rpt.item).StartsWith("WA") Then wApl.Text += qty
            If woPL(X, rpt.item).StartsWith("DF") Then wDpl.Text += qty
            If woPL(X, rpt.item).StartsWith("DS") Then wDpl.Text += qty
            If woPL(X, rpt.item).StartsWith("DC") Then wDpl.Text += qty
            If woPL(X, rpt.item).StartsWith("KT") Then wSpl.Text += qty

            ' An empty due date counts as late, and OrElse keeps CDate from parsing the empty
            ' string. Rows due after today fall into neither branch and appear only in the
            ' pipeline totals.
            If woPL(X, rpt.due) = "" OrElse CDate(woPL(X, rpt.due)) < Today Then
                '=============================================================================
                '   Work Pipeline, Late
                wCpd.Text += 1
                wTpd.Text += qty
                If woPL(X, rpt.item).StartsWith("ES") Then wQpd.Text += qty
                If woPL(X, rpt.item).StartsWith("EM") Then wMpd.Text += qty
                If woPL(X, rpt.item).StartsWith("WA") Then wApd.Text += qty
                If woPL(X, rpt.item).StartsWith("DF") Then wDpd.Text += qty
                If woPL(X, rpt.item).StartsWith("DS") Then wDpd.Text += qty
                If woPL(X, rpt.item).StartsWith("DC") Then wDpd.Text += qty
                If woPL(X, rpt.item).StartsWith("KT") Then wSpd.Text += qty

            ElseIf woPL(X, rpt.due) = "" OrElse CDate(woPL(X, rpt.due)) = Today Then
                '=============================================================================
                '   Work Pipeline, Due Today
                wCdt.Text += 1
                wTdt.Text += qty
                If woPL(X, rpt.item).StartsWith("ES") Then wQdt.Text += qty
                If woPL(X, rpt.item).StartsWith("EM") Then wMdt.Text += qty
                If woPL(X, rpt.item).StartsWith("WA") Then wAdt.Text += qty
                If woPL(X, rpt.item).StartsWith("DF") Then wDdt.Text += qty
                If woPL(X, rpt.item).StartsWith("DS") Then wDdt.Text += qty
                If woPL(X, rpt.item).StartsWith("DC") Then wDdt.Text += qty
                If woPL(X, rpt.item).StartsWith("KT") Then wSdt.Text += qty
            End If
        Next
        ' end Work Pipeline
        '=============================================================================
        Refresh()
        '=============================================================================
        '   WIP Built
        woBL = dbGetWIP_Built(loc)
        ' The Refresh above repaints the pipeline figures before the built query runs. uB is
        ' reused here for the built rows.
        uB = UBound(woBL)
        For X = 0 To uB
            Dim qtyDone As Single = dbl(woBL(X, rpt.qtyDone))
            ' Every built row needs a done value that CDate can parse. Rows whose done date is
            ' after today are skipped.
            If CDate(woBL(X, rpt.done)) < Today Then
                '=============================================================================
                '   WIP Built, Before Today, Yesterday
                wCby.Text += 1
                wTby.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("ES") Then wQby.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("EM") Then wMby.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("WA") Then wAby.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("DF") Then wDby.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("DS") Then wDby.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("DC") Then wDby.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("KT") Then wSby.Text += qtyDone
                ' The comparison is done on the stored text of due and done, not on parsed dates.
                If woBL(X, rpt.due) < woBL(X, rpt.done) Then lBFby.Text += qtyDone
                If woBL(X, rpt.due) = woBL(X, rpt.done) Then lTDby.Text += qtyDone
                If woBL(X, rpt.due) > woBL(X, rpt.done) Then lAHby.Text += qtyDone

            ElseIf CDate(woBL(X, rpt.done)) = Today Then
                '=============================================================================
                '   WIP Built, Today
                wCbt.Text += 1
                wTbt.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("ES") Then wQbt.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("EM") Then wMbt.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("WA") Then wAbt.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("DF") Then wDbt.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("DS") Then wDbt.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("DC") Then wDbt.Text += qtyDone
                If woBL(X, rpt.item).StartsWith("KT") Then wSbt.Text += qtyDone
                If woBL(X, rpt.due) < woBL(X, rpt.done) Then lBFtd.Text += qtyDone
                If woBL(X, rpt.due) = woBL(X, rpt.done) Then lTDtd.Text += qtyDone
                If woBL(X, rpt.due) > woBL(X, rpt.done) Then lAHtd.Text += qtyDone
            End If
        Next
        ' This repaints the form so that the built totals show at once.
        Refresh()
    End Sub

    ''' <summary>
    ''' These hold the rows from the last loadData and are shared with the report buttons.
    ''' </summary>
    Dim woPL(,) As String
    Dim woBL(,) As String

    Private Sub rptWPL_Click(sender As Object, e As EventArgs) Handles rptWPL.Click
        Dim heading As String = "Work Order Pipeline"
        ' Each comma-separated entry pairs a heading with a number after the underscore for
        ' ShowReport, in the same order as rpt.
        Dim cols As String = "Serial_65,Item_175,TrnType_40,$BuildAt_40,$ShipAt_40,"
        cols += "NSID_70,nsName_120,created_150,Qty_40,ItemType_40,QtyDone_40,"
        cols += "$Location_40,Rack_120,User_120,Due_100,Done_100"
        ShowReport(heading, cols, woPL)
    End Sub

    Private Sub rptWBL_Click(sender As Object, e As EventArgs) Handles rptWBL.Click
        Dim heading As String = "Work Order Built"
        ' This list is the same as the pipeline report's, so both must change together with rpt.
        Dim cols As String = "Serial_65,Item_175,TrnType_40,$BuildAt_40,$ShipAt_40,"
        cols += "NSID_70,nsName_120,created_150,Qty_40,ItemType_40,QtyDone_40,"
        cols += "$Location_40,Rack_120,User_120,Due_100,Done_100"
        ShowReport(heading, cols, woBL)
    End Sub

End Class
