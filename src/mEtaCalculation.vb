Module mEtaCalculation
    ' Business days are Monday to Friday that are not in tbl_Control.Holidays
    ' (dates mm/dd/yyyy separated by commas, kept in frmSystem_Users).

    Private Function holidayList() As List(Of Date)
        Dim lst As New List(Of Date)
        For Each h As String In Split(dbReadControlField("Holidays"), ",")
            If IsDate(h.Trim) Then lst.Add(CDate(h.Trim).Date)
        Next
        Return lst
    End Function

    Private Function toDate(value As Object, ByRef d As Date) As Boolean
        If value Is Nothing OrElse Not IsDate(value) Then Return False
        d = CDate(value).Date
        Return True
    End Function

    Private Function showDate(d As Date, format As String) As String
        If format = "" Then Return d.ToShortDateString
        Return d.ToString(format)
    End Function

    Private Function isBusinessDay(d As Date, holidays As List(Of Date)) As Boolean
        Return d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday AndAlso Not holidays.Contains(d)
    End Function

    Private Function moveBusinessDays(d As Date, days As Integer, stp As Integer, holidays As List(Of Date)) As Date
        ' With 0 days a non-business start moves on to the nearest business day in the direction.
        Dim n As Integer = 0
        Do While n < days
            d = d.AddDays(stp)
            If isBusinessDay(d, holidays) Then n += 1
        Loop
        Do Until isBusinessDay(d, holidays)
            d = d.AddDays(stp)
        Loop
        Return d
    End Function

    ''' <summary>The date the given number of business days before startDate, as text ("" when startDate is no date).</summary>
    Public Function calculateDaysBefore(ByVal days As Integer, ByVal startDate As Object, ByVal format As String) As String
        Dim d As Date
        If Not toDate(startDate, d) Then Return ""
        Return showDate(moveBusinessDays(d, days, -1, holidayList()), format)
    End Function

    ''' <summary>The date the given number of business days after startDate, as text ("" when startDate is no date).</summary>
    Public Function calculateDaysAfter(ByVal days As Integer, ByVal startDate As Object, ByVal format As String) As String
        Dim d As Date
        If Not toDate(startDate, d) Then Return ""
        Return showDate(moveBusinessDays(d, days, 1, holidayList()), format)
    End Function

    ''' <summary>Business days from fromDate to toDate, negative when toDate is earlier.</summary>
    Public Function calculateDaysBetween(ByVal fromDate As Object, ByVal toDate_ As Object) As Integer
        Dim d1, d2 As Date
        If Not toDate(fromDate, d1) OrElse Not toDate(toDate_, d2) Then Return 0
        Dim holidays = holidayList()
        Dim stp As Integer = IIf(d2 >= d1, 1, -1)
        Dim n As Integer = 0
        Do While d1 <> d2
            d1 = d1.AddDays(stp)
            If isBusinessDay(d1, holidays) Then n += stp
        Loop
        Return n
    End Function

    Public Function isWeekend(ByVal value As Object) As Boolean
        Dim d As Date
        If Not toDate(value, d) Then Return False
        Return d.DayOfWeek = DayOfWeek.Saturday OrElse d.DayOfWeek = DayOfWeek.Sunday
    End Function

    Public Function isHoliday(ByVal value As Object) As Boolean
        Dim d As Date
        If Not toDate(value, d) Then Return False
        Return holidayList().Contains(d)
    End Function

    ''' <summary>True when the date's weekday letter (U M T W R F S) is in the customer's delivery days, e.g. "MWF".</summary>
    Public Function isDeliveryDay(ByVal value As Object, ByVal deliveryDays As String) As Boolean
        Dim d As Date
        If Not toDate(value, d) Then Return False
        Return InStr(UCase(deliveryDays), "UMTWRFS".Substring(d.DayOfWeek, 1)) > 0
    End Function

    ''' <summary>Drops the holidays that are already past, keeping the rest as entered.</summary>
    Public Sub cleanOldDates(ByRef dates As String)
        Dim keep As New List(Of String)
        For Each h As String In Split(dates, ",")
            If h.Trim = "" Then Continue For
            If IsDate(h.Trim) AndAlso CDate(h.Trim).Date < Today Then Continue For
            keep.Add(h.Trim)
        Next
        dates = Join(keep.ToArray, ",")
    End Sub

    ''' <summary>
    ''' ETA: leadTime business days after docDate (one more for a transfer between plants), then on
    ''' to the first business day that is one of the customer's delivery days.
    ''' </summary>
    Public Sub calculateEta(ByVal docDate As Object, ByVal deliveryDays As String, ByVal leadTime As Integer, ByVal isTransfer As Boolean, ByRef eta As Date)
        Dim d As Date
        If Not toDate(docDate, d) Then Exit Sub
        Dim holidays = holidayList()
        d = moveBusinessDays(d, leadTime + IIf(isTransfer, 1, 0), 1, holidays)
        If deliveryDays.Trim <> "" Then
            For i As Integer = 0 To 27
                If isDeliveryDay(d, deliveryDays) Then Exit For
                d = moveBusinessDays(d, 1, 1, holidays)
            Next
        End If
        eta = d
    End Sub

    ''' <summary>
    ''' Door/setup build date of an order (fields 19 ETA, 20 transfer, 27 transfer date, 49 branch delivery):
    ''' a day before the transfer, else two days before the ETA but not before the branch delivery.
    ''' </summary>
    Public Function SetupDueDate(ByVal order() As String) As String
        Dim due As String
        If order(20) = "Y" AndAlso IsDate(order(27)) Then
            due = calculateDaysBefore(1, order(27), "M/d/yy")
        Else
            due = calculateDaysBefore(2, order(19), "M/d/yy")
            If due <> "" AndAlso IsDate(order(49)) AndAlso CDate(due) < CDate(order(49)) Then due = CDate(order(49)).ToString("M/d/yy")
        End If
        Return IIf(due = "", "not ordered", due)
    End Function
End Module
