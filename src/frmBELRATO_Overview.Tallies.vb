' Adds per-record work tallies to this form's controls, one call per record. addColumnData adds a
' record to one of eight columns chosen by idx, and todayData adds it to the day totals. Both
' count only records with status below 4 as open work. Both split records by the two-character
' glass prefix "38", "12" or anything else, and needsWjet decides whether a record counts toward
' waterjet work. Running totals live in control Text and Tag values, so each call adds to what
' earlier calls left. The double-click handlers set shared variables and then open a modal dialog
' that reads them.
Partial Public Class frmBELRATO_Overview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' idx must be 0 to 7; any other value changes nothing. The DU total always takes the full
    ''' count. The size, polish and waterjet tallies take the count only for open records.
    ''' </summary>
    Private Sub addColumnData(ByVal idx As Integer,
                              ByVal status As Integer,       ' 1=Pending, 2=InProc, 3=Attent, 4=QC, 5=Go, 6=InvOut, 7=NotReq, 8=Condems
                              ByVal glass As String,
                              ByVal count As Integer,
                              ByVal polish As Integer,
                              ByVal process As String)
        Dim __wJet As Integer
        Dim __count As Integer = count
        Dim __process As String = ""
        ' In a single-line If, both colon-separated assignments are conditional. For status 4 or
        ' higher, __wJet stays 0 and __process stays "", so those records add 0 everywhere except
        ' DU.
        If status < 4 Then __wJet = count : __process = process
        Dim __Polish As Integer
        ' Polish works only as a yes/no flag: a positive polish adds the whole open count, not the
        ' polish value itself.
        If status < 4 And polish > 0 Then __Polish = __wJet

        If idx = 0 Then
            ' String += Integer makes VB convert the Text to a number and add, rather than
            ' concatenate, so each box keeps a running number. For any glass, exactly one of
            ' add14, add38 and add12 returns __wJet, and the other two return 0.
            t14_0.Text += add14(glass, __wJet)
            t38_0.Text += add38(glass, __wJet)
            t12_0.Text += add12(glass, __wJet)
            tDU_0.Tag += __count
            ' Shows open lites over all lites. For example, an open "38" record of 5 plus a
            ' status-5 record of 3 gives t38 5 and Tag 8, so the text reads "5/8".
            tDU_0.Text = String.Format("{0}/{1}", dbl(t14_0.Text) + dbl(t38_0.Text) + dbl(t12_0.Text), tDU_0.Tag)
            ' The CU total is kept only in Tag; this method never updates its Text.
            tCU_0.Tag += __wJet
            tPO_0.Text += __Polish
            tWJ_0.Text += needsWjet(__process, __wJet)
        ElseIf idx = 1 Then
            t14_1.Text += add14(glass, __wJet)
            t38_1.Text += add38(glass, __wJet)
            t12_1.Text += add12(glass, __wJet)
            tDU_1.Tag += __count
            tDU_1.Text = String.Format("{0}/{1}", dbl(t14_1.Text) + dbl(t38_1.Text) + dbl(t12_1.Text), tDU_1.Tag)
            tCU_1.Tag += __wJet
            tPO_1.Text += __Polish
            tWJ_1.Text += needsWjet(__process, __wJet)
        ElseIf idx = 2 Then
            t14_2.Text += add14(glass, __wJet)
            t38_2.Text += add38(glass, __wJet)
            t12_2.Text += add12(glass, __wJet)
            tDU_2.Tag += __count
            tDU_2.Text = String.Format("{0}/{1}", dbl(t14_2.Text) + dbl(t38_2.Text) + dbl(t12_2.Text), tDU_2.Tag)
            tCU_2.Tag += __wJet
            tPO_2.Text += __Polish
            tWJ_2.Text += needsWjet(__process, __wJet)
        ElseIf idx = 3 Then
            t14_3.Text += add14(glass, __wJet)
            t38_3.Text += add38(glass, __wJet)
            t12_3.Text += add12(glass, __wJet)
            tDU_3.Tag += __count
            tDU_3.Text = String.Format("{0}/{1}", dbl(t14_3.Text) + dbl(t38_3.Text) + dbl(t12_3.Text), tDU_3.Tag)
            tCU_3.Tag += __wJet
            tPO_3.Text += __Polish
            tWJ_3.Text += needsWjet(__process, __wJet)
        ElseIf idx = 4 Then
            t14_4.Text += add14(glass, __wJet)
            t38_4.Text += add38(glass, __wJet)
            t12_4.Text += add12(glass, __wJet)
            tDU_4.Tag += __count
            tDU_4.Text = String.Format("{0}/{1}", dbl(t14_4.Text) + dbl(t38_4.Text) + dbl(t12_4.Text), tDU_4.Tag)
            tCU_4.Tag += __wJet
            tPO_4.Text += __Polish
            tWJ_4.Text += needsWjet(__process, __wJet)
        ElseIf idx = 5 Then
            t14_5.Text += add14(glass, __wJet)
            t38_5.Text += add38(glass, __wJet)
            t12_5.Text += add12(glass, __wJet)
            tDU_5.Tag += __count
            tDU_5.Text = String.Format("{0}/{1}", dbl(t14_5.Text) + dbl(t38_5.Text) + dbl(t12_5.Text), tDU_5.Tag)
            tCU_5.Tag += __wJet
            tPO_5.Text += __Polish
            tWJ_5.Text += needsWjet(__process, __wJet)
        ElseIf idx = 6 Then
            t14_6.Text += add14(glass, __wJet)
            t38_6.Text += add38(glass, __wJet)
            t12_6.Text += add12(glass, __wJet)
            tDU_6.Tag += __count
            tDU_6.Text = String.Format("{0}/{1}", dbl(t14_6.Text) + dbl(t38_6.Text) + dbl(t12_6.Text), tDU_6.Tag)
            tCU_6.Tag += __wJet
            tPO_6.Text += __Polish
            tWJ_6.Text += needsWjet(__process, __wJet)
        ElseIf idx = 7 Then
            t14_7.Text += add14(glass, __wJet)
            t38_7.Text += add38(glass, __wJet)
            t12_7.Text += add12(glass, __wJet)
            tDU_7.Tag += __count
            tDU_7.Text = String.Format("{0}/{1}", dbl(t14_7.Text) + dbl(t38_7.Text) + dbl(t12_7.Text), tDU_7.Tag)
            tCU_7.Tag += __wJet
            tPO_7.Text += __Polish
            tWJ_7.Text += needsWjet(__process, __wJet)
        End If

    End Sub
    Private Function add14(ByVal glass As String, ByVal open As Integer) As Integer
        ' When the prefix is "38" or "12", the result is never assigned and defaults to 0, so only
        ' the other prefixes pass open through.
        If _Left(glass, 2) <> "38" And _Left(glass, 2) <> "12" Then add14 = open
    End Function
    Private Function add38(ByVal glass As String, ByVal open As Integer) As Integer
        If _Left(glass, 2) = "38" Then add38 = open
    End Function
    Private Function add12(ByVal glass As String, ByVal open As Integer) As Integer
        If _Left(glass, 2) = "12" Then add12 = open
    End Function
    ''' <summary>
    ''' Removes every "1M" and "2M" and trims the rest. If anything remains, the count is returned;
    ''' otherwise the result is 0. For example, "1M 2M" becomes "" and returns 0, while "1M X"
    ''' leaves "X" and returns count. An empty process also returns 0.
    ''' </summary>
    Private Function needsWjet(ByVal process As String, ByVal count As Integer) As Integer
        If process <> "" Then
            Dim _preffix As String = process.Replace("1M", "").Replace("2M", "").Trim
            If _preffix <> "" Then needsWjet = count
        End If
    End Function
    Private Sub todayData(ByVal status As Integer,
                          ByVal glass As String,
                          ByVal count As Integer,
                          ByVal _sqft As Double,
                          ByVal _pol As Double,
                          ByVal _process As String)
        Dim __count As Integer
        Dim __Sqft As Double
        Dim __Polish As Integer
        Dim __wjet As Integer
        ' All four assignments belong to the single-line If, so records with status 4 or higher
        ' add nothing. _pol is a Double assigned to an Integer, so the implicit conversion rounds
        ' it to the nearest even number (2.5 becomes 2).
        If status < 4 Then __count = count : __Sqft = _sqft : __Polish = _pol : __wjet = needsWjet(_process, count)
        tTotJetTm.Tag += __wjet
        If _Left(glass, 2) = "38" Then
            ' The running sums accumulate in Tag and are copied into Text below, so the display
            ' always shows the accumulated values.
            t38LiteT.Tag += __count : t38SqftT.Tag += __Sqft : t38PolIn.Tag += __Polish
        ElseIf _Left(glass, 2) = "12" Then
            t12LiteT.Tag += __count : t12SqftT.Tag += __Sqft : t12PolIn.Tag += __Polish
        Else
            t14LiteT.Tag += __count : t14SqftT.Tag += __Sqft : t14PolIn.Tag += __Polish
        End If

        ' Get the jet time, please
        t38LiteT.Text = t38LiteT.Tag : t12LiteT.Text = t12LiteT.Tag : t14LiteT.Text = t14LiteT.Tag
        t38SqftT.Text = t38SqftT.Tag : t12SqftT.Text = t12SqftT.Tag : t14SqftT.Text = t14SqftT.Tag
        t38PolIn.Text = t38PolIn.Tag : t12PolIn.Text = t12PolIn.Tag : t14PolIn.Text = t14PolIn.Tag
        ' The accumulated waterjet count is divided by the value in tJetHr and rounded to two
        ' places. For example, Tag 45 with tJetHr "20" gives 2.25.
        tTotJetTm.Text = Math.Round(dbl(tTotJetTm.Tag) / dbl(tJetHr.Text), 2)
    End Sub
    Private Sub Detail_Click(sender As Object, e As EventArgs) Handles lbl0.DoubleClick, lbl1.DoubleClick, lbl2.DoubleClick, lbl3.DoubleClick, lbl4.DoubleClick, lbl5.DoubleClick, lbl6.DoubleClick, lbl7.DoubleClick
        ' The last character of the clicked label's name, lbl0 through lbl7, becomes the range. It
        ' matches the idx column that addColumnData filled for that label.
        frmBELRATO_items_Range = dbl(_Right(sender.name, 1))
        frmBELRATO_items_Status = "Open"
        ' The dialog runs modally and is disposed as soon as it closes.
        frmBELRATO_Items.ShowDialog() : frmBELRATO_Items.Dispose()
    End Sub
    Private Sub gCutY_Load(sender As Object, e As EventArgs) Handles gCutY.DoubleClick, gCutT.DoubleClick, gTmpY.DoubleClick, gTmpT.DoubleClick
        ' The Y controls pass offset 1 and the T controls pass 0. dt1 and dt2 both receive the
        ' same result.
        If sender.name = "gCutY" Or sender.name = "gTmpY" Then
            frmBELRATO_Events_dt1 = calculateDaysBefore(1, Today, "") : frmBELRATO_Events_dt2 = calculateDaysBefore(1, Today, "")
        Else
            frmBELRATO_Events_dt1 = calculateDaysBefore(0, Today, "") : frmBELRATO_Events_dt2 = calculateDaysBefore(0, Today, "")
        End If
        ' Only the two Cut controls select "Cut"; gTmpY and gTmpT fall through to "Oven".
        If sender.name = "gCutY" Or sender.name = "gCutT" Then frmBELRATO_Events_sEvent = "Cut" Else frmBELRATO_Events_sEvent = "Oven"
        frmBELRATO_Events.ShowDialog() : frmBELRATO_Events.Dispose()
    End Sub
End Class
