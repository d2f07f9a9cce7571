' Stand-in for NetSuite SuiteTalk: search and searchMoreWithId over the records the stand-in holds.
' Item searches (ItemSearchBasic: itemId) find assembly and inventory items with their locations;
' transaction searches (TransactionSearch.basic: type, entity, tranId, otherRefNum, tranDate) find transactions.
' Results come in pages of the searchPreferences page size.

Namespace NetSuiteStub
    Partial Public Class Records
        Private ReadOnly searches As New Dictionary(Of String, Record())
        Private ReadOnly pageSizes As New Dictionary(Of String, Integer)

        Public Function Search(sr As SearchRecord, pageSize As Integer, ByRef line As String) As SearchResult
            Dim basic As SearchRecordBasic = If(TypeOf sr Is TransactionSearch, CType(sr, TransactionSearch).basic, TryCast(sr, SearchRecordBasic))
            Dim hits As Record()
            If TypeOf basic Is ItemSearchBasic Then
                Dim f As ItemSearchBasic = CType(basic, ItemSearchBasic)
                ' Only AssemblyItem and InventoryItem records are matched, whereas a NetSuite item
                ' search also returns other item types such as service, non-inventory and kit
                ' items.
                hits = All().Where(Function(r) (TypeOf r Is AssemblyItem OrElse TypeOf r Is InventoryItem) AndAlso MatchString(f.itemId, CStr(GetVal(r, "itemId")))).ToArray()
                line = "item itemId " & If(f.itemId Is Nothing, "", f.itemId.operator.ToString() & " " & f.itemId.searchValue)
            ElseIf TypeOf basic Is TransactionSearchBasic Then
                Dim f As TransactionSearchBasic = CType(basic, TransactionSearchBasic)
                hits = All().Where(Function(r) r.GetType().GetProperty("tranId") IsNot Nothing AndAlso MatchTransaction(f, r)).ToArray()
                line = "transaction" & If(f.type Is Nothing, "", " type " & String.Join(",", f.type.searchValue)) &
                    If(f.tranId Is Nothing, "", " tranId " & f.tranId.searchValue) & If(f.otherRefNum Is Nothing, "", " otherRefNum " & f.otherRefNum.searchValue)
            Else
                ' Only item and transaction searches are handled here. Any other search record
                ' that NetSuite would run, such as a customer search, fails with
                ' INVALID_RCRD_TYPE.
                line = If(sr Is Nothing, "(none)", sr.GetType().Name) & " INVALID_RCRD_TYPE"
                Return New SearchResult With {.status = Failed(StatusDetailCodeType.INVALID_RCRD_TYPE, "The stand-in searches items (ItemSearchBasic) and transactions (TransactionSearch) only.")}
            End If
            Dim id As String = Guid.NewGuid().ToString("N")
            ' Result sets stay in this dictionary for the life of the object and are never
            ' dropped, whereas NetSuite lets a search id lapse after a while.
            searches(id) = hits
            pageSizes(id) = If(pageSize > 0, pageSize, 1000)
            line &= String.Format(" -> {0} found", hits.Length)
            Return Page(id, 1)
        End Function

        Public Function SearchMore(id As String, pageIndex As Integer, ByRef line As String) As SearchResult
            line = String.Format("{0} page {1}", id, pageIndex)
            If id Is Nothing OrElse Not searches.ContainsKey(id) Then
                line &= " INVALID_KEY_OR_REF"
                Return New SearchResult With {.status = Failed(StatusDetailCodeType.INVALID_KEY_OR_REF, "No search with that id.")}
            End If
            Return Page(id, pageIndex)
        End Function

        Private Function Page(id As String, index As Integer) As SearchResult
            Dim hits As Record() = searches(id)
            Dim size As Integer = pageSizes(id)
            Return New SearchResult With {.status = Ok(), .searchId = id,
                .totalRecords = hits.Length, .totalRecordsSpecified = True,
                .pageSize = size, .pageSizeSpecified = True,
                .totalPages = Math.Max(1, CInt(Math.Ceiling(hits.Length / size))), .totalPagesSpecified = True,
                .pageIndex = index, .pageIndexSpecified = True,
                .recordList = hits.Skip((index - 1) * size).Take(size).ToArray()}
        End Function

        Private Shared Function MatchTransaction(f As TransactionSearchBasic, r As Record) As Boolean
            If f.type IsNot Nothing AndAlso f.type.searchValue IsNot Nothing Then
                Dim hit As Boolean = f.type.searchValue.Any(Function(t) String.Equals(t, "_" & TypeName(r), StringComparison.OrdinalIgnoreCase))
                If hit = (f.type.operatorSpecified AndAlso f.type.operator = SearchEnumMultiSelectFieldOperator.noneOf) Then Return False
            End If
            If f.entity IsNot Nothing AndAlso f.entity.searchValue IsNot Nothing Then
                Dim ent As RecordRef = TryCast(GetVal(r, "entity"), RecordRef)
                Dim hit As Boolean = ent IsNot Nothing AndAlso f.entity.searchValue.Any(Function(e) e.internalId = ent.internalId)
                If hit = (f.entity.operatorSpecified AndAlso f.entity.operator = SearchMultiSelectFieldOperator.noneOf) Then Return False
            End If
            If Not MatchString(f.tranId, CStr(GetVal(r, "tranId"))) Then Return False
            If Not MatchTextNumber(f.otherRefNum, CStr(GetVal(r, "otherRefNum"))) Then Return False
            If f.tranDate IsNot Nothing Then
                If Not IsSet(r, "tranDate") Then Return f.tranDate.operatorSpecified AndAlso f.tranDate.operator = SearchDateFieldOperator.empty
                If Not MatchDate(f.tranDate, CDate(GetVal(r, "tranDate")).Date) Then Return False
            End If
            Return True
        End Function

        ' Text comparisons ignore case, as NetSuite's do. Without an operator a string field means contains.
        Private Shared Function MatchString(f As SearchStringField, value As String) As Boolean
            If f Is Nothing Then Return True
            Dim v As String = If(value, "").ToLowerInvariant(), s As String = If(f.searchValue, "").ToLowerInvariant()
            Select Case If(f.operatorSpecified, f.operator, SearchStringFieldOperator.contains)
                Case SearchStringFieldOperator.is : Return v = s
                Case SearchStringFieldOperator.isNot : Return v <> s
                Case SearchStringFieldOperator.startsWith : Return v.StartsWith(s)
                Case SearchStringFieldOperator.doesNotStartWith : Return Not v.StartsWith(s)
                Case SearchStringFieldOperator.doesNotContain : Return Not v.Contains(s)
                Case SearchStringFieldOperator.empty : Return v = ""
                Case SearchStringFieldOperator.notEmpty : Return v <> ""
                Case SearchStringFieldOperator.hasKeywords : Return s.Split(" "c).All(Function(w) v.Contains(w))
                Case Else : Return v.Contains(s)
            End Select
        End Function

        ' Compared as numbers when both sides are numbers, else as text; without an operator it means equalTo.
        Private Shared Function MatchTextNumber(f As SearchTextNumberField, value As String) As Boolean
            If f Is Nothing Then Return True
            Dim v As String = If(value, "")
            Dim cmp = Function(s As String) As Integer
                          Dim a, b As Double
                          If Double.TryParse(v, a) AndAlso Double.TryParse(s, b) Then Return a.CompareTo(b)
                          Return String.Compare(v, If(s, ""), StringComparison.OrdinalIgnoreCase)
                      End Function
            Select Case If(f.operatorSpecified, f.operator, SearchTextNumberFieldOperator.equalTo)
                Case SearchTextNumberFieldOperator.empty : Return v = ""
                Case SearchTextNumberFieldOperator.notEmpty : Return v <> ""
                Case SearchTextNumberFieldOperator.notEqualTo : Return cmp(f.searchValue) <> 0
                Case SearchTextNumberFieldOperator.greaterThan, SearchTextNumberFieldOperator.notLessThanOrEqualTo : Return cmp(f.searchValue) > 0
                Case SearchTextNumberFieldOperator.greaterThanOrEqualTo, SearchTextNumberFieldOperator.notLessThan : Return cmp(f.searchValue) >= 0
                Case SearchTextNumberFieldOperator.lessThan, SearchTextNumberFieldOperator.notGreaterThanOrEqualTo : Return cmp(f.searchValue) < 0
                Case SearchTextNumberFieldOperator.lessThanOrEqualTo, SearchTextNumberFieldOperator.notGreaterThan : Return cmp(f.searchValue) <= 0
                Case SearchTextNumberFieldOperator.between : Return cmp(f.searchValue) >= 0 AndAlso cmp(f.searchValue2) <= 0
                Case SearchTextNumberFieldOperator.notBetween : Return cmp(f.searchValue) < 0 OrElse cmp(f.searchValue2) > 0
                Case Else : Return cmp(f.searchValue) = 0
            End Select
        End Function

        ' Dates are compared by day; without an operator it means on.
        Private Shared Function MatchDate(f As SearchDateField, d As Date) As Boolean
            Dim a As Date = f.searchValue.Date, b As Date = f.searchValue2.Date
            ' Only _yesterday is told apart. Every other predefined value is taken as today,
            ' including ranges such as _thisWeek or _lastMonth that NetSuite resolves to their own
            ' spans. With a predefined value, searchValue2 is ignored.
            If f.predefinedSearchValueSpecified Then a = If(f.predefinedSearchValue = SearchDate._yesterday, Today.AddDays(-1), Today) : b = a
            Select Case If(f.operatorSpecified, f.operator, SearchDateFieldOperator.on)
                Case SearchDateFieldOperator.after : Return d > a
                Case SearchDateFieldOperator.notAfter : Return d <= a
                Case SearchDateFieldOperator.before : Return d < a
                Case SearchDateFieldOperator.notBefore : Return d >= a
                Case SearchDateFieldOperator.onOrAfter : Return d >= a
                Case SearchDateFieldOperator.notOnOrAfter : Return d < a
                Case SearchDateFieldOperator.onOrBefore : Return d <= a
                Case SearchDateFieldOperator.notOnOrBefore : Return d > a
                Case SearchDateFieldOperator.within : Return d >= a AndAlso d <= b
                Case SearchDateFieldOperator.notWithin : Return d < a OrElse d > b
                Case SearchDateFieldOperator.notOn : Return d <> a
                Case SearchDateFieldOperator.empty : Return False
                Case SearchDateFieldOperator.notEmpty : Return True
                Case Else : Return d = a
            End Select
        End Function
    End Class
End Namespace
