' Stand-in for NetSuite SuiteTalk: the records of the stand-in account, kept in memory and in
' <data>/records.xml (the proxy's own XML form), with add, get, update and delete as NetSuite answers them.
' Assembly builds and unbuilds and inventory transfers change the items' on-hand quantity per location.

Namespace NetSuiteStub
    Public Class StoreFile
        Public NextId As Integer = 1
        <XmlArrayItem("record")> Public Records As Record()
    End Class

    Partial Public Class Records
        ' The account's locations, named with the plant codes the program uses (mSalesOrder.Location_toLocations).
        Private Shared ReadOnly LocationNames As New Dictionary(Of String, String) From {
            {"4", "01-Sarasota"}, {"3", "03-Marietta"}, {"2", "04-Murfreesboro"}, {"1", "05-Jacksonville"}, {"15", "06-Albemarle"},
            {"13", "07-Port Orange"}, {"20", "08-Virginia"}, {"27", "11-PO Tempering"}, {"33", "16-NC Tempering"}}

        Private ReadOnly file As String
        Private ReadOnly byId As New SortedDictionary(Of Integer, Record)
        Private nextId As Integer = 1

        Public Sub New(dataDir As String)
            Directory.CreateDirectory(dataDir)
            file = Path.Combine(dataDir, "records.xml")
            If IO.File.Exists(file) Then
                Using s As Stream = IO.File.OpenRead(file)
                    Dim sf As StoreFile = CType(New XmlSerializer(GetType(StoreFile)).Deserialize(s), StoreFile)
                    For Each r As Record In If(sf.Records, New Record() {})
                        byId(CInt(GetVal(r, "internalId"))) = r
                    Next
                    nextId = Math.Max(sf.NextId, If(byId.Count = 0, 1, byId.Keys.Max() + 1))
                End Using
            End If
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return byId.Count
            End Get
        End Property

        Private Sub Save()
            Dim tmp As String = file & ".tmp"
            Using s As Stream = IO.File.Create(tmp)
                Dim xs As New XmlSerializer(GetType(StoreFile))
                xs.Serialize(s, New StoreFile With {.NextId = nextId, .Records = byId.Values.ToArray()})
            End Using
            If IO.File.Exists(file) Then IO.File.Delete(file)
            IO.File.Move(tmp, file)
        End Sub

        Public Shared Function Ok() As Status
            Return New Status With {.isSuccess = True, .isSuccessSpecified = True}
        End Function

        Public Shared Function Failed(code As StatusDetailCodeType, message As String) As Status
            Dim d As New StatusDetail With {.type = StatusDetailType.ERROR, .code = code, .codeSpecified = True, .message = message}
            Return New Status With {.isSuccess = False, .isSuccessSpecified = True, .statusDetail = {d}}
        End Function

        Private Function Find(ref As BaseRef) As Record
            Dim r As RecordRef = TryCast(ref, RecordRef)
            Dim id As Integer
            If r Is Nothing OrElse Not Integer.TryParse(r.internalId, id) OrElse Not byId.ContainsKey(id) Then Return Nothing
            If r.typeSpecified AndAlso r.type.ToString() <> TypeName(byId(id)) Then Return Nothing
            Return byId(id)
        End Function

        ' salesOrder for SalesOrder: the RecordType name of a record class.
        Private Shared Function TypeName(r As Object) As String
            Dim n As String = r.GetType().Name
            Return Char.ToLowerInvariant(n(0)) & n.Substring(1)
        End Function

        Private Shared Function RefTo(r As Record) As RecordRef
            Dim ref As New RecordRef With {.internalId = CStr(GetVal(r, "internalId"))}
            Dim t As RecordType
            If [Enum].TryParse(TypeName(r), t) Then ref.type = t : ref.typeSpecified = True
            Return ref
        End Function

        Public Function Add(r As Record, ByRef line As String) As WriteResponse
            line = r.GetType().Name
            Dim itemId As String = CStr(GetVal(r, "itemId"))
            If itemId IsNot Nothing AndAlso byId.Values.Any(Function(x) String.Equals(CStr(GetVal(x, "itemId")), itemId, StringComparison.OrdinalIgnoreCase)) Then
                line &= " " & itemId & " DUP_ITEM"
                Return New WriteResponse With {.status = Failed(StatusDetailCodeType.DUP_ITEM, "The item name " & itemId & " is already used.")}
            End If
            If TypeOf r Is AssemblyBuild Then
                Dim b As AssemblyBuild = CType(r, AssemblyBuild)
                Dim wo As WorkOrder = TryCast(Find(b.createdFrom), WorkOrder)
                If wo IsNot Nothing AndAlso b.item Is Nothing Then b.item = wo.assemblyItem
                If wo IsNot Nothing AndAlso b.location Is Nothing Then b.location = wo.location
            End If
            Dim problem As String = Stock(r, 1, False)
            If problem <> "" Then
                line &= " INVALID_KEY_OR_REF " & problem
                Return New WriteResponse With {.status = Failed(StatusDetailCodeType.INVALID_KEY_OR_REF, problem)}
            End If
            Stock(r, 1, True)

            Dim id As Integer = nextId
            nextId += 1
            SetVal(r, "internalId", id.ToString())
            SetVal(r, "createdDate", DateTime.Now)
            SetVal(r, "lastModifiedDate", DateTime.Now)
            If r.GetType().GetProperty("tranId") IsNot Nothing Then
                ' The tranId is the capitals of the class name followed by 1000 plus the internal
                ' id, so a SalesOrder given id 7 becomes SO1007; NetSuite numbers transactions by
                ' the account's numbering settings instead.
                SetVal(r, "tranId", New String(r.GetType().Name.Where(Function(ch) Char.IsUpper(ch)).ToArray()) & (1000 + id))
                If Not IsSet(r, "tranDate") Then SetVal(r, "tranDate", DateTime.Today)
            End If
            If TypeOf r Is SalesOrder Then SetTotal(CType(r, SalesOrder))
            byId(id) = r
            Save()
            line &= String.Format(" {0} {1} ok", id, If(GetVal(r, "tranId"), itemId))
            Return New WriteResponse With {.status = Ok(), .baseRef = RefTo(r)}
        End Function

        Public Function [Get](ref As BaseRef, ByRef line As String) As ReadResponse
            Dim r As Record = Find(ref)
            line = Describe(ref)
            If r Is Nothing Then
                line &= " RCRD_DSNT_EXIST"
                Return New ReadResponse With {.status = Failed(StatusDetailCodeType.RCRD_DSNT_EXIST, "That record does not exist.")}
            End If
            line &= " " & If(GetVal(r, "tranId"), GetVal(r, "itemId")) & " ok"
            Return New ReadResponse With {.status = Ok(), .record = r}
        End Function

        Public Function Update(sent As Record, ByRef line As String) As WriteResponse
            Dim ref As RecordRef = RefTo(sent)
            line = sent.GetType().Name & " " & ref.internalId
            Dim r As Record = Find(ref)
            If r Is Nothing Then
                line &= " RCRD_DSNT_EXIST"
                Return New WriteResponse With {.status = Failed(StatusDetailCodeType.RCRD_DSNT_EXIST, "That record does not exist.")}
            End If
            ' An update merges fields but never re-applies stock, so a changed build quantity or
            ' changed transfer lines leave the on-hand quantities as they were; NetSuite adjusts
            ' inventory to the edited transaction.
            Merge(r, sent)
            SetVal(r, "lastModifiedDate", DateTime.Now)
            If TypeOf r Is SalesOrder Then SetTotal(CType(r, SalesOrder))
            Save()
            line &= " " & If(GetVal(r, "tranId"), GetVal(r, "itemId")) & " ok"
            Return New WriteResponse With {.status = Ok(), .baseRef = RefTo(r)}
        End Function

        Public Function Delete(ref As BaseRef, ByRef line As String) As WriteResponse
            Dim r As Record = Find(ref)
            line = Describe(ref)
            If r Is Nothing Then
                line &= " RCRD_DSNT_EXIST"
                Return New WriteResponse With {.status = Failed(StatusDetailCodeType.RCRD_DSNT_EXIST, "That record does not exist.")}
            End If
            Stock(r, -1, True)
            byId.Remove(CInt(GetVal(r, "internalId")))
            Save()
            line &= " " & If(GetVal(r, "tranId"), GetVal(r, "itemId")) & " deleted"
            Return New WriteResponse With {.status = Ok(), .baseRef = RefTo(r)}
        End Function

        Private Shared Function Describe(ref As BaseRef) As String
            Dim r As RecordRef = TryCast(ref, RecordRef)
            If r Is Nothing Then Return "(no RecordRef)"
            Return If(r.typeSpecified, r.type.ToString() & " ", "") & r.internalId
        End Function

        Private Shared Sub SetTotal(so As SalesOrder)
            Dim total As Double = 0, rate As Double
            If so.itemList IsNot Nothing AndAlso so.itemList.item IsNot Nothing Then
                For Each it As SalesOrderItem In so.itemList.item
                    ' The total is only the sum of quantity times rate over the lines, and lines
                    ' whose rate doesn't parse are skipped; NetSuite's total also counts tax,
                    ' shipping and discounts.
                    If Double.TryParse(it.rate, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, rate) Then total += it.quantity * rate
                Next
            End If
            so.total = total
            so.totalSpecified = True
        End Sub

        ' sign 1 applies a build, unbuild or transfer to the items' stock, -1 takes it back (delete).
        ' With apply False it only returns what is wrong with the record ("" when nothing).
        Private Function Stock(r As Record, sign As Integer, apply As Boolean) As String
            If TypeOf r Is AssemblyBuild Then
                Dim b As AssemblyBuild = CType(r, AssemblyBuild)
                If apply Then
                    Dim wo As WorkOrder = TryCast(Find(b.createdFrom), WorkOrder)
                    If wo IsNot Nothing Then wo.built += sign * b.quantity : wo.builtSpecified = True
                End If
                Return Move(b.item, b.location, sign * b.quantity, apply)
            ElseIf TypeOf r Is AssemblyUnbuild Then
                Dim u As AssemblyUnbuild = CType(r, AssemblyUnbuild)
                Return Move(u.item, u.location, -sign * u.quantity, apply)
            ElseIf TypeOf r Is InventoryTransfer Then
                Dim t As InventoryTransfer = CType(r, InventoryTransfer)
                If t.inventoryList Is Nothing OrElse t.inventoryList.inventory Is Nothing Then Return "The transfer has no items."
                For Each l As InventoryTransferInventory In t.inventoryList.inventory
                    Dim problem As String = Move(l.item, t.location, -sign * l.adjustQtyBy, apply) & Move(l.item, t.transferLocation, sign * l.adjustQtyBy, apply)
                    If problem <> "" Then Return problem
                Next
            End If
            Return ""
        End Function

        ' Adds qty to the on-hand quantity of the item's locations line for loc, adding the line when missing.
        Private Function Move(itemRef As RecordRef, loc As RecordRef, qty As Double, apply As Boolean) As String
            Dim item As Record = Find(itemRef)
            If item Is Nothing OrElse Not (TypeOf item Is AssemblyItem OrElse TypeOf item Is InventoryItem) Then Return "No assembly or inventory item " & If(itemRef Is Nothing, "", itemRef.internalId) & "."
            If loc Is Nothing OrElse Not LocationNames.ContainsKey(If(loc.internalId, "")) Then Return "No location " & If(loc Is Nothing, "", loc.internalId) & "."
            If Not apply Then Return ""
            Dim listProp As PropertyInfo = item.GetType().GetProperty("locationsList")
            Dim list As Object = listProp.GetValue(item)
            If list Is Nothing Then list = Activator.CreateInstance(listProp.PropertyType) : listProp.SetValue(item, list)
            Dim linesProp As PropertyInfo = list.GetType().GetProperty("locations")
            Dim lines As Array = CType(linesProp.GetValue(list), Array)
            Dim line As Object = Nothing
            If lines IsNot Nothing Then
                For Each l As Object In lines
                    Dim id As RecordRef = CType(GetVal(l, "locationId"), RecordRef)
                    If id IsNot Nothing AndAlso id.internalId = loc.internalId Then line = l
                Next
            End If
            If line Is Nothing Then
                Dim name As String = LocationNames(loc.internalId)
                line = Activator.CreateInstance(linesProp.PropertyType.GetElementType())
                SetVal(line, "locationId", New RecordRef With {.internalId = loc.internalId, .name = name, .type = RecordType.location, .typeSpecified = True})
                SetVal(line, "location", name)
                Dim grown As Array = Array.CreateInstance(line.GetType(), If(lines Is Nothing, 0, lines.Length) + 1)
                If lines IsNot Nothing Then lines.CopyTo(grown, 0)
                grown.SetValue(line, grown.Length - 1)
                linesProp.SetValue(list, grown)
            End If
            Dim onHand As Double = CDbl(GetVal(line, "quantityOnHand")) + qty
            SetVal(line, "quantityOnHand", onHand)
            ' Available is set equal to on hand here, while NetSuite takes the quantity committed
            ' to orders off what is available.
            SetVal(line, "quantityAvailable", onHand)
            Return ""
        End Function

        ' Copies what the sent record carries into the stored one: values whose Specified flag is set, objects
        ' that are not Nothing; sublists and their lines are merged line by line when the line counts agree.
        Private Shared Sub Merge(target As Object, source As Object)
            For Each p As PropertyInfo In source.GetType().GetProperties()
                If Not p.CanWrite OrElse p.Name.EndsWith("Specified") OrElse p.Name = "internalId" Then Continue For
                Dim v As Object = p.GetValue(source)
                Dim spec As PropertyInfo = source.GetType().GetProperty(p.Name & "Specified")
                Dim old As Object = p.GetValue(target)
                If spec IsNot Nothing Then
                    If CBool(spec.GetValue(source)) Then p.SetValue(target, v) : spec.SetValue(target, True)
                ElseIf v Is Nothing Then
                    Continue For
                ElseIf p.PropertyType.IsArray AndAlso old IsNot Nothing AndAlso CType(old, Array).Length = CType(v, Array).Length AndAlso IsSublist(p.PropertyType.GetElementType()) Then
                    For i As Integer = 0 To CType(v, Array).Length - 1
                        Dim o As Object = CType(old, Array).GetValue(i), n As Object = CType(v, Array).GetValue(i)
                        If o IsNot Nothing AndAlso n IsNot Nothing AndAlso o.GetType() Is n.GetType() Then Merge(o, n) Else CType(old, Array).SetValue(n, i)
                    Next
                ElseIf old IsNot Nothing AndAlso IsSublist(p.PropertyType) AndAlso old.GetType() Is v.GetType() Then
                    Merge(old, v)
                Else
                    p.SetValue(target, v)
                End If
            Next
        End Sub

        ' Sublists and their lines are merged; references, strings and values are replaced whole.
        Private Shared Function IsSublist(t As Type) As Boolean
            Return t.IsClass AndAlso t IsNot GetType(String) AndAlso Not GetType(BaseRef).IsAssignableFrom(t) AndAlso t.Namespace = GetType(Record).Namespace
        End Function

        Public Shared Function GetVal(o As Object, name As String) As Object
            Dim p As PropertyInfo = o.GetType().GetProperty(name)
            Return If(p Is Nothing, Nothing, p.GetValue(o))
        End Function

        Public Shared Function IsSet(o As Object, name As String) As Boolean
            Dim spec As PropertyInfo = o.GetType().GetProperty(name & "Specified")
            If spec IsNot Nothing Then Return CBool(spec.GetValue(o))
            Return GetVal(o, name) IsNot Nothing
        End Function

        Private Shared Sub SetVal(o As Object, name As String, value As Object)
            Dim p As PropertyInfo = o.GetType().GetProperty(name)
            If p Is Nothing Then Return
            p.SetValue(o, value)
            Dim spec As PropertyInfo = o.GetType().GetProperty(name & "Specified")
            If spec IsNot Nothing Then spec.SetValue(o, True)
        End Sub

        Private Function All() As IEnumerable(Of Record)
            Return byId.Values
        End Function
    End Class
End Namespace
