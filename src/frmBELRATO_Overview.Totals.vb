' Builds a per-day overview for the facility chosen in the combo box, showing counts for eight
' date columns, running totals, estimated work times and four gauges. LoadData always calls
' clearData first, because it adds onto the Text and Tag values of the grid and totals rather than
' replacing them. Each overview row is routed by its date to one column through addColumnData.
' Rows for the day picked in cmbReviewDay are also passed to todayData. After the loop, LoadData
' derives cumulative, total and time figures from those values and then fills the Cut and Oven
' gauges for day0 and day1.
Partial Public Class frmBELRATO_Overview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts every column and total back to zero before a reload. Without it, the Tag sums that
    ''' addColumnData and todayData build would carry over from the previous facility or day.
    ''' </summary>
    Private Sub clearData()
        t14_0.Text = 0 : t38_0.Text = 0 : t12_0.Text = 0 : tDU_0.Text = "0/0" : tDU_0.Tag = 0 : tCU_0.Text = 0 : tCU_0.Tag = 0 : tPO_0.Text = 0 : tWJ_0.Text = 0 : tPO_0.Tag = 0
        t14_1.Text = 0 : t38_1.Text = 0 : t12_1.Text = 0 : tDU_1.Text = "0/0" : tDU_1.Tag = 0 : tCU_1.Text = 0 : tCU_1.Tag = 0 : tPO_1.Text = 0 : tWJ_1.Text = 0 : tPO_1.Tag = 0
        t14_2.Text = 0 : t38_2.Text = 0 : t12_2.Text = 0 : tDU_2.Text = "0/0" : tDU_2.Tag = 0 : tCU_2.Text = 0 : tCU_2.Tag = 0 : tPO_2.Text = 0 : tWJ_2.Text = 0 : tPO_2.Tag = 0
        t14_3.Text = 0 : t38_3.Text = 0 : t12_3.Text = 0 : tDU_3.Text = "0/0" : tDU_3.Tag = 0 : tCU_3.Text = 0 : tCU_3.Tag = 0 : tPO_3.Text = 0 : tWJ_3.Text = 0 : tPO_3.Tag = 0
        t14_4.Text = 0 : t38_4.Text = 0 : t12_4.Text = 0 : tDU_4.Text = "0/0" : tDU_4.Tag = 0 : tCU_4.Text = 0 : tCU_4.Tag = 0 : tPO_4.Text = 0 : tWJ_4.Text = 0 : tPO_4.Tag = 0
        t14_5.Text = 0 : t38_5.Text = 0 : t12_5.Text = 0 : tDU_5.Text = "0/0" : tDU_5.Tag = 0 : tCU_5.Text = 0 : tCU_5.Tag = 0 : tPO_5.Text = 0 : tWJ_5.Text = 0 : tPO_5.Tag = 0
        t14_6.Text = 0 : t38_6.Text = 0 : t12_6.Text = 0 : tDU_6.Text = "0/0" : tDU_6.Tag = 0 : tCU_6.Text = 0 : tCU_6.Tag = 0 : tPO_6.Text = 0 : tWJ_6.Text = 0 : tPO_6.Tag = 0
        t14_7.Text = 0 : t38_7.Text = 0 : t12_7.Text = 0 : tDU_7.Text = "0/0" : tDU_7.Tag = 0 : tCU_7.Text = 0 : tCU_7.Tag = 0 : tPO_7.Text = 0 : tWJ_7.Text = 0 : tPO_7.Tag = 0

        ' Both Text and Tag are reset for the totals, because LoadData reads the Tag values, not
        ' the displayed Text, to build the tTot boxes.
        t14LiteT.Text = "0" : t38LiteT.Text = "0" : t12LiteT.Text = "0" : tTotLiteT.Text = "0"
        t14LiteT.Tag = "0" : t38LiteT.Tag = "0" : t12LiteT.Tag = "0" : tTotLiteT.Tag = "0"
        t14SqftT.Text = "0" : t38SqftT.Text = "0" : t12SqftT.Text = "0" : tTotSqftT.Text = "0"
        t14SqftT.Tag = "0" : t38SqftT.Tag = "0" : t12SqftT.Tag = "0" : tTotSqftT.Tag = "0"
        t14PolIn.Text = "0" : t38PolIn.Text = "0" : t12PolIn.Text = "0" : tTotPolIn.Text = "0"
        t14PolIn.Tag = "0" : t38PolIn.Tag = "0" : t12PolIn.Tag = "0" : tTotPolIn.Tag = "0"
        t14TmpTm.Text = "0" : t38TmpTm.Text = "0" : t12TmpTm.Text = "0" : tTotTmpTm.Text = "0"
        t14PolTm.Text = "0" : t38PolTm.Text = "0" : t12PolTm.Text = "0" : tTotPolTm.Text = "0"
        tTotJetTm.Tag = "0" : tTotJetTm.Text = "0"
        ' A zeroed gauge with an empty label is what stays visible when GetGaugeData returns no
        ' value for that day.
        gCutY.Value = 0 : lCutY.Text = ""
        gCutT.Value = 0 : lCutT.Text = ""
        gTmpY.Value = 0 : lTmpY.Text = ""
        gTmpT.Value = 0 : lTmpT.Text = ""
    End Sub

    Private Sub LoadData()
        clearData()

        Dim len As Integer = 0
        Dim tmp(,) As String = {}
        Dim i As Integer = 0

        tmp = mDataSQL.GetOverview(cmbFacility.Text)
        ' Turns the zero-based combo index into a column number, so the first review day matches
        ' column 1 and the last matches column 7.
        Dim q = cmbReviewDay.SelectedIndex + 1
        For i = 0 To UBound(tmp)
            ' Every row dated before day1 falls into column 0, whatever its age. A row dated on
            ' day8 or later matches no branch and is dropped.
            If CDate(tmp(i, 0)) < CDate(day1) Then
                addColumnData(0, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                ' When the first review day is selected, older rows also reach todayData, so its
                ' figures include everything in column 0 as well as column 1.
                If q = 1 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            ElseIf CDate(tmp(i, 0)) = CDate(day1) Then
                ' Field 4 of a row goes only to todayData; addColumnData never receives it.
                addColumnData(1, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                If q = 1 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            ElseIf CDate(tmp(i, 0)) = CDate(day2) Then
                addColumnData(2, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                If q = 2 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            ElseIf CDate(tmp(i, 0)) = CDate(day3) Then
                addColumnData(3, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                If q = 3 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            ElseIf CDate(tmp(i, 0)) = CDate(day4) Then
                addColumnData(4, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                If q = 4 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            ElseIf CDate(tmp(i, 0)) = CDate(day5) Then
                addColumnData(5, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                If q = 5 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            ElseIf CDate(tmp(i, 0)) = CDate(day6) Then
                addColumnData(6, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                If q = 6 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            ElseIf CDate(tmp(i, 0)) = CDate(day7) Then
                addColumnData(7, tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 5), tmp(i, 6))
                If q = 7 Then todayData(tmp(i, 1), tmp(i, 2), tmp(i, 3), tmp(i, 4), tmp(i, 5), tmp(i, 6))
            End If
        Next i

        ' Makes tCU a running total. Each column adds its own Tag to the value already shown in
        ' the previous column. With Tags 2, 3 and 1 in columns 0 to 2, they show 2, 5 and 6.
        tCU_0.Text = tCU_0.Tag
        tCU_1.Text = tCU_0.Text + tCU_1.Tag
        tCU_2.Text = tCU_1.Text + tCU_2.Tag
        tCU_3.Text = tCU_2.Text + tCU_3.Tag
        tCU_4.Text = tCU_3.Text + tCU_4.Tag
        tCU_5.Text = tCU_4.Text + tCU_5.Tag
        tCU_6.Text = tCU_5.Text + tCU_6.Tag
        tCU_7.Text = tCU_6.Text + tCU_7.Tag

        ' Each grand total sums the three size Tags after converting them with dbl.
        tTotLiteT.Text = dbl(t14LiteT.Tag) + dbl(t38LiteT.Tag) + dbl(t12LiteT.Tag)
        tTotSqftT.Text = dbl(t14SqftT.Tag) + dbl(t38SqftT.Tag) + dbl(t12SqftT.Tag)
        tTotPolIn.Text = dbl(t14PolIn.Tag) + dbl(t38PolIn.Tag) + dbl(t12PolIn.Tag)

        ' Estimated time is area divided by the hourly rate typed into the matching Hr box,
        ' rounded to two places. For example, 500 divided by 200 gives 2.5.
        t14TmpTm.Text = Math.Round(dbl(t14SqftT.Text) / dbl(t14TmpHr.Text), 2)
        t38TmpTm.Text = Math.Round(dbl(t38SqftT.Text) / dbl(t38TmpHr.Text), 2)
        t12TmpTm.Text = Math.Round(dbl(t12SqftT.Text) / dbl(t12TmpHr.Text), 2)
        ' The total time adds the three already rounded values, so it can differ slightly from
        ' rounding an unrounded sum.
        tTotTmpTm.Text = Math.Round(dbl(t14TmpTm.Text) + dbl(t38TmpTm.Text) + dbl(t12TmpTm.Text), 2)
        t14PolTm.Text = Math.Round(dbl(t14PolIn.Text) / dbl(t14PolHr.Text), 2)
        t38PolTm.Text = Math.Round(dbl(t38PolIn.Text) / dbl(t38PolHr.Text), 2)
        t12PolTm.Text = Math.Round(dbl(t12PolIn.Text) / dbl(t12PolHr.Text), 2)
        tTotPolTm.Text = Math.Round(dbl(t14PolTm.Text) + dbl(t38PolTm.Text) + dbl(t12PolTm.Text), 2)

        ' Element 1 drives the gauge, and elements 2 and 3 become the two label lines. When
        ' element 1 is Nothing, the values set by clearData remain.
        Dim tg() As String = mDataSQL.GetGaugeData(cmbFacility.Text, day0, "Cut")
        If tg(1) IsNot Nothing Then
            gCutY.Value = tg(1)
            lCutY.Text = tg(2) & " pcs" + vbCrLf + tg(3) & " lbs"
        End If

        tg = mDataSQL.GetGaugeData(cmbFacility.Text, day1, "Cut")
        If tg(1) IsNot Nothing Then
            gCutT.Value = tg(1)
            lCutT.Text = tg(2) & " pcs" + vbCrLf + tg(3) & " lbs"
        End If

        ' The Tmp gauges show the data GetGaugeData returns for the "Oven" type, for the same two
        ' days as the Cut gauges.
        tg = mDataSQL.GetGaugeData(cmbFacility.Text, day0, "Oven")
        If tg(1) IsNot Nothing Then
            gTmpY.Value = tg(1)
            lTmpY.Text = tg(2) & " pcs" + vbCrLf + tg(3) & " lbs"
        End If

        tg = mDataSQL.GetGaugeData(cmbFacility.Text, day1, "Oven")
        If tg(1) IsNot Nothing Then
            gTmpT.Value = tg(1)
            lTmpT.Text = tg(2) & " pcs" + vbCrLf + tg(3) & " lbs"
        End If
    End Sub

End Class
