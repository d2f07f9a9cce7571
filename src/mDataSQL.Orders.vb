Imports System.Data.SqlClient

Partial Module mDataSQL

#Region " Parameterised Query Methods "

    ' Values go in as name/value pairs: ReadParams(sql, result, "@id", id, "@loc", loc).
    Private Sub AddParams(ByVal sqlCmd As SqlCommand, ByVal args() As Object)
        ' Arguments are read two at a time, name then value, so "@id", 5, "@loc", "07" gives i = 0
        ' and i = 2. With an odd count the last name has no value; the loop stops at Length - 2
        ' and that name is never added.
        For i As Integer = 0 To args.Length - 2 Step 2
            ' A value of Nothing is sent as DBNull.Value, so the column is set to SQL NULL.
            ' Callers that want an empty string instead wrap text in If(x, "") before passing it.
            sqlCmd.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), DBNull.Value))
        Next
    End Sub

    ''' <summary>
    ''' Runs a parameterised SELECT and returns all its rows in a new DataTable. It is the only read
    ''' path used by ReadParams, ReadParams_R and ReadParams_C, so every one of them gets the same
    ''' parameter handling through AddParams.
    ''' </summary>
    Private Function FillParams(ByVal cmd As String, ByVal args() As Object) As DataTable
        Dim dt As New DataTable
        Using Con As SqlConnection = New SqlConnection(sCon())
            Using sqlCmd As SqlCommand = New SqlCommand(cmd, Con)
                AddParams(sqlCmd, args)
                Using Adp As SqlDataAdapter = New SqlDataAdapter(sqlCmd)
                    ' The connection is opened here and closed by the Using blocks when the
                    ' adapter and command are done, so the connection is not held after the
                    ' DataTable is returned.
                    Con.Open()
                    Adp.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Loads the result of a parameterised query into a two-dimensional string array through
    ''' LoadArray. If FillParams throws, the error text is shown in a message box, LoadArray is
    ''' never reached and mArray keeps the value the caller passed in. Every caller in this module
    ''' passes an empty array.
    ''' </summary>
    Private Sub ReadParams(ByVal cmd As String, ByRef mArray(,) As String, ByVal ParamArray args() As Object)
        Try
            ' The DataTable is disposed as soon as LoadArray returns, so LoadArray has to copy the
            ' values into mArray rather than keep references into the table.
            Using dt As DataTable = FillParams(cmd, args)
                LoadArray(dt, mArray)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as ReadParams but loads one row into a one-dimensional array through LoadArray_R.
    ''' Errors are swallowed without a message, so a failed query and a query with no rows both
    ''' leave the caller with the array it passed in.
    ''' </summary>
    Private Sub ReadParams_R(ByVal cmd As String, ByRef mArray() As String, ByVal ParamArray args() As Object)
        Try
            Using dt As DataTable = FillParams(cmd, args)
                LoadArray_R(dt, mArray)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as ReadParams_R, but the table goes to LoadArray_C. Callers such as
    ''' dbPowdercoatTransfer and ValidationStatus read single-column queries through it. Errors are
    ''' swallowed silently.
    ''' </summary>
    Private Sub ReadParams_C(ByVal cmd As String, ByRef mArray() As String, ByVal ParamArray args() As Object)
        Try
            Using dt As DataTable = FillParams(cmd, args)
                LoadArray_C(dt, mArray)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs an INSERT, UPDATE or DELETE with name/value pairs. Unlike the read helpers there is no
    ''' Try here, so a failed statement throws back to the caller. The number of rows affected is
    ''' discarded, so an UPDATE whose WHERE matches nothing returns normally.
    ''' </summary>
    Private Sub ExecParams(ByVal cmd As String, ByVal ParamArray args() As Object)
        Using Con As SqlConnection = New SqlConnection(sCon())
            Con.Open()
            Using sqlCmd As SqlCommand = New SqlCommand(cmd, Con)
                AddParams(sqlCmd, args)
                sqlCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Builds "@p0, @p1, ..." for an IN list and adds the values to args.
    Private Function InList(ByVal prefix As String, ByVal values As String(), ByVal args As List(Of Object)) As String
        ' Builds one parameter per value and appends each name/value pair to args. For prefix "p"
        ' and values {"A", "B"}, it returns "@p0, @p1" and adds "@p0", "A", "@p1", "B". The caller
        ' must pass the same args list to ReadParams, or the names in the IN list have no values.
        Dim names As New List(Of String)
        For i As Integer = 0 To values.Length - 1
            names.Add(String.Format("@{0}{1}", prefix, i))
            ' names(i) is the name just added, because names starts empty and grows by exactly one
            ' each pass.
            args.Add(names(i))
            args.Add(values(i).Trim)
        Next
        Return String.Join(", ", names)
    End Function

    ''' <summary>
    ''' Splits a comma list into trimmed, non-empty items. For "A, ,B " it returns {"A", "B"}.
    ''' Nothing or "" returns an empty array, so the IN filter in dbConfigCutSummary is skipped
    ''' rather than built with an empty list.
    ''' </summary>
    Private Function SplitList(ByVal value As String) As String()
        Dim items As New List(Of String)
        ' If(value, "") keeps Split from receiving Nothing.
        For Each v As String In Split(If(value, ""), ",")
            If v.Trim <> "" Then items.Add(v.Trim)
        Next
        Return items.ToArray
    End Function

#End Region

#Region " Config "

    ''' <summary>
    ''' One configuration in view_config order: ConfigData (0-85), then the rip, powder coat, print
    ''' and status stamps (86-97) and the proof of delivery (98 time, 99 name, 100 manifest).
    ''' </summary>
    Public Function dbConfig(ByVal serial As String) As String()
        ' The serial goes through dbl and then CLng before it is bound, so @id is sent as a Long.
        ' ReadParams_R swallows errors, so a failed query or an unknown id both return the empty
        ' array.
        Dim res As String() = {}
        ReadParams_R("SELECT * FROM view_config WHERE id = @id", res, "@id", CLng(dbl(serial)))
        Return res
    End Function

    Public Sub dbConfigQuoted(ByVal serial As Long, ByVal price As Single)
        dbSession()
        ' Only a configuration not yet ordered becomes Quoted.
        ExecParams("UPDATE tbl_config SET status = @Status, bomPrice = @Price, userPrice = @Price,
                    last_maintained_by = @User, last_maintained = @Time
                    WHERE id = @ID AND status IN (1, 2, 9, 10)",
                   "@Status", CInt(ConfigStatus.Quoted), "@Price", price, "@User", MyUser(1), "@Time", Now, "@ID", serial)
    End Sub

    ''' <summary>
    ''' Unlike dbConfigQuoted, this sets any status the caller passes and writes BOM price and user
    ''' price separately. It stamps statusBy and statusDate rather than last_maintained. The reason
    ''' code is stored as text through CStr.
    ''' </summary>
    Public Sub dbConfigPrice(ByVal serial As String, ByVal status As Integer, ByVal bomPrice As String, ByVal userPrice As String, ByVal reason As Integer)
        dbSession()
        ExecParams("UPDATE tbl_config SET status = @Status, bomPrice = @Bomp, userPrice = @User, priceReason = @Reason,
                    statusBy = @By, statusDate = @Time WHERE id = @ID",
                   "@Status", status, "@Bomp", dbl(bomPrice), "@User", dbl(userPrice), "@Reason", CStr(reason),
                   "@By", MyUser(1), "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' The user and time are each bound once and written to both the status stamps and the
    ''' last-maintained stamps, so the two pairs always match after this call.
    ''' </summary>
    Public Sub dbConfigSubmitted(ByVal serial As String, ByVal note As String, ByVal status As ConfigStatus)
        dbSession()
        ExecParams("UPDATE tbl_config SET status = @Status, orderNotes = @Note, statusBy = @User, statusDate = @Time,
                    last_maintained_by = @User, last_maintained = @Time WHERE id = @ID",
                   "@Status", CInt(status), "@Note", If(note, ""), "@User", MyUser(1), "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' No dbSession call is made here, unlike most other writers in this region. A Nothing PO or
    ''' builder is stored as "" because of If(x, "").
    ''' </summary>
    Public Sub dbConfigPO(ByVal serial As String, ByVal po As String, ByVal builder As String)
        ExecParams("UPDATE tbl_config SET po_number = @PO, builder = @Builder WHERE id = @ID",
                   "@PO", If(po, ""), "@Builder", If(builder, ""), "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' Records the sales order on the configuration and sets it Ordered. Dates left blank are
    ''' stored as NULL.
    ''' </summary>
    Public Sub dbConfigOrdered(ByVal serial As String, ByVal soId As String, ByVal tid As String, ByVal shipDt As String,
                               ByVal transfer As String, ByVal buildAt As String, ByVal transferDt As String,
                               ByVal qtToSo As String, ByVal sbToSo As String, ByVal leadtime As String,
                               ByVal priority As Integer, ByVal addon As Integer, ByVal project As String,
                               ByVal internalNote As String, ByVal soNumber As String, ByVal open2 As String,
                               ByVal glassProd As String, ByVal branchDel As String, ByVal rma As String,
                               ByVal cpu As String, ByVal rmaNote As String, ByVal custAddrId As String,
                               ByVal addressTxt As String, ByVal terms As String, ByVal creditLimit As String)
        ' Every text argument is wrapped in If(x, ""), so a Nothing is stored as an empty string
        ' instead of reaching AddParams, which would turn it into NULL. The date arguments go
        ' through dbDate instead.
        dbSession()
        ' shipFrom and temperAt are derived rather than passed in. shipFrom comes from _Left
        ' applied to the tracking id with 2, and temperAt comes from temper_at applied to buildAt.
        ' order_by/order_date and statusBy/statusDate share the same @User and @Time, so the order
        ' date and the status date are always equal at ordering.
        ExecParams("UPDATE tbl_config SET status = @Status, order_internal_id = @SoId, trackingId = @Tid, ship_date = @Ship,
                    transfer = @Transfer, BuildAt = @BuildAt, transfer_date = @TranDt, qt_so = @QtSo, sb_so = @SbSo,
                    Leadtime = @Lead, priority = @Priority, addon = @Addon, project = @Project, internalNote = @Note,
                    soNumber = @SoNum, open2 = @Open2, glassprod = @GlassProd, branchdel = @BranchDel, rma = @Rma,
                    cpu = @Cpu, rmaNote = @RmaNote, CustAddrId = @AddrId, addressTxt = @Address, terms = @Terms,
                    creditLimit = @Credit, shipFrom = @ShipFrom, temperAt = @TemperAt, order_by = @User, order_date = @Time,
                    statusBy = @User, statusDate = @Time WHERE id = @ID",
                   "@Status", CInt(ConfigStatus.Ordered), "@SoId", If(soId, ""), "@Tid", If(tid, ""), "@Ship", dbDate(shipDt),
                   "@Transfer", If(transfer, ""), "@BuildAt", If(buildAt, ""), "@TranDt", dbDate(transferDt),
                   "@QtSo", If(qtToSo, ""), "@SbSo", If(sbToSo, ""), "@Lead", If(leadtime, ""), "@Priority", CStr(priority),
                   "@Addon", CStr(addon), "@Project", CInt(dbl(project)), "@Note", If(internalNote, ""), "@SoNum", If(soNumber, ""),
                   "@Open2", _Left(If(open2, ""), 1), "@GlassProd", dbDate(glassProd), "@BranchDel", dbDate(branchDel),
                   "@Rma", If(rma, ""), "@Cpu", If(cpu, ""), "@RmaNote", If(rmaNote, ""), "@AddrId", If(custAddrId, ""),
                   "@Address", If(addressTxt, ""), "@Terms", If(terms, ""), "@Credit", If(creditLimit, ""),
                   "@ShipFrom", _Left(If(tid, ""), 2), "@TemperAt", temper_at(If(buildAt, "")), "@User", MyUser(1), "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' Changes the dates, route and notes of an already ordered configuration without touching its
    ''' status. The change is stamped in last_maintained and last_maintained_by only.
    ''' </summary>
    Public Sub dbConfigDateChange(ByVal serial As String, ByVal tid As String, ByVal cpu As String, ByVal addressTxt As String,
                                  ByVal shipDt As String, ByVal transferDt As String, ByVal internalNote As String,
                                  ByVal glassProd As String, ByVal branchDel As String, ByVal route As String, ByVal routeN As String)
        ' dbSession runs before the update, as it does in the other status and date writers in
        ' this region.
        dbSession()
        ExecParams("UPDATE tbl_config SET trackingId = @Tid, cpu = @Cpu, addressTxt = @Address, ship_date = @Ship,
                    transfer_date = @TranDt, internalNote = @Note, glassprod = @GlassProd, branchdel = @BranchDel,
                    unitRt = @Route, unitRtN = @RouteN, last_maintained_by = @User, last_maintained = @Time WHERE id = @ID",
                   "@Tid", If(tid, ""), "@Cpu", If(cpu, ""), "@Address", If(addressTxt, ""), "@Ship", dbDate(shipDt),
                   "@TranDt", dbDate(transferDt), "@Note", If(internalNote, ""), "@GlassProd", dbDate(glassProd),
                   "@BranchDel", dbDate(branchDel), "@Route", If(route, ""), "@RouteN", If(routeN, ""),
                   "@User", MyUser(1), "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' The status is stored as its integer value through CInt, matching how the readers compare it,
    ''' for example with CInt(ConfigStatus.Ordered) in dbGetSerialsByTID.
    ''' </summary>
    Public Sub dbConfigUpdateStatus(ByVal serial As String, ByVal status As ConfigStatus)
        dbSession()
        ' Shipped and Delivered also stamp the shipped date.
        Dim sql As String = "UPDATE tbl_config SET status = @Status, statusBy = @User, statusDate = @Time, last_maintained_by = @User, last_maintained = @Time "
        ' COALESCE keeps the first shipped stamp. If a configuration is set to Shipped and later
        ' to Delivered, shipped still holds the time of the Shipped call. A configuration set
        ' straight to Delivered gets its shipped stamp at that moment.
        If status = ConfigStatus.Shipped Or status = ConfigStatus.Delivered Then sql &= ", shipped = COALESCE(shipped, @Time) "
        ' The optional shipped clause is added before the WHERE clause, and both branches bind the
        ' same four parameters, so the parameter list never changes with the status.
        ExecParams(sql & "WHERE id = @ID", "@Status", CInt(status), "@User", MyUser(1), "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' Records the serial this configuration was converted into, in convertedTo, together with the
    ''' Converted status. A Nothing newSerial is stored as "".
    ''' </summary>
    Public Sub dbConfigUpdateStatusConverted(ByVal serial As String, ByVal newSerial As String)
        dbSession()
        ExecParams("UPDATE tbl_config SET status = @Status, convertedTo = @New, statusBy = @User, statusDate = @Time,
                    last_maintained_by = @User, last_maintained = @Time WHERE id = @ID",
                   "@Status", CInt(ConfigStatus.Converted), "@New", If(newSerial, ""), "@User", MyUser(1), "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' This writes to tbl_BELRATO by its own id, not to tbl_config, even though the name begins
    ''' with dbConfig.
    ''' </summary>
    Public Sub dbConfigUpdatePrintedBELRATO(ByVal id As Long, ByVal value As String)
        ExecParams("UPDATE tbl_BELRATO SET print = @Print WHERE id = @ID", "@Print", If(value, ""), "@ID", id)
    End Sub

    ''' <summary>
    ''' flags is stored as given in prodPrint, and prodPrintDate is set to now on every call, even
    ''' when the flags are unchanged.
    ''' </summary>
    Public Sub dbConfigUpdatePrintedLog(ByVal serial As String, ByVal flags As String)
        ExecParams("UPDATE tbl_config SET prodPrint = @Flags, prodPrintDate = @Time WHERE id = @ID",
                   "@Flags", If(flags, ""), "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' hdwPrint becomes 'Y' and its date becomes now. Calling it again moves the date forward.
    ''' </summary>
    Public Sub dbConfigUpdateHdwPrinted(ByVal serial As String)
        ExecParams("UPDATE tbl_config SET hdwPrint = 'Y', hdwPrintDate = @Time WHERE id = @ID", "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' Setting ripPrint to 'Y' takes the configuration out of dbConfigRip when rpt is "N", because
    ''' that filter keeps only rows whose ripPrint is NULL or not 'Y'.
    ''' </summary>
    Public Sub dbConfigUpdateRipPrinted(ByVal serial As String)
        ExecParams("UPDATE tbl_config SET ripPrint = 'Y', ripPrintDate = @Time WHERE id = @ID", "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' The status text is stored as given. A status of exactly "Complete" drops the configuration
    ''' from the blank-date list of dbConfigRipped, which keeps rows whose ripStatus is NULL or not
    ''' 'Complete'.
    ''' </summary>
    Public Sub dbConfigUpdateRipStatus(ByVal serial As String, ByVal status As String)
        ExecParams("UPDATE tbl_config SET ripStatus = @Status, ripStatusDate = @Time, ripBy = @User WHERE id = @ID",
                   "@Status", If(status, ""), "@Time", Now, "@User", MyUser(3), "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' pcDeliv is the date due at the powder coater and pcRetrn the date due back; both are kept
    ''' unless given.
    ''' </summary>
    Public Sub dbConfigUpdatePCStatus(ByVal serial As String, ByVal status As String, Optional ByVal deliver As String = "", Optional ByVal retrn As String = "")
        ' pcStatus, its date and the user are always written. The two date columns are added to
        ' the SET list only when their argument is non-empty, so a blank argument leaves the
        ' stored date as it was.
        Dim sql As String = "UPDATE tbl_config SET pcStatus = @Status, pcStatusDate = @Time, pcBy = @User "
        If deliver <> "" Then sql &= ", pcDeliv = @Deliv "
        If retrn <> "" Then sql &= ", pcRetrn = @Retrn "
        ' @Deliv and @Retrn are bound on every call, even when the clauses above were not added,
        ' so the argument list does not depend on the branches.
        ExecParams(sql & "WHERE id = @ID", "@Status", If(status, ""), "@Time", Now, "@User", MyUser(3),
                   "@Deliv", If(deliver, ""), "@Retrn", If(retrn, ""), "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' Writes the current time into validated. ValidationStatus reads this same column and reports
    ''' True once it is non-empty.
    ''' </summary>
    Public Sub dbvalidateConfig(ByVal serial As String)
        ExecParams("UPDATE tbl_config SET validated = @Time WHERE id = @ID", "@Time", Now, "@ID", CLng(serial))
    End Sub

    ''' <summary>
    ''' True once the open configuration (SerialNum) has been validated.
    ''' </summary>
    Public Function ValidationStatus() As Boolean
        ' SerialNum is converted with CLng, so a non-numeric SerialNum throws here before the
        ' query runs, outside the Try in ReadParams_C.
        Dim res As String() = {}
        ReadParams_C("SELECT validated FROM tbl_config WHERE id = @ID", res, "@ID", CLng(SerialNum))
        ' AndAlso stops before res(0) is read when nothing came back, so a missing row gives False
        ' instead of an index error. A NULL validated value also gives False.
        Return res.Length > 0 AndAlso If(res(0), "") <> ""
    End Function

    ''' <summary>
    ''' Only configurations whose status is Ordered are returned, in id order, one id per row in
    ''' column 0.
    ''' </summary>
    Public Function dbGetSerialsByTID(ByVal tid As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT id FROM tbl_config WHERE trackingId = @Tid AND status = @Status ORDER BY id", res,
                   "@Tid", If(tid, ""), "@Status", CInt(ConfigStatus.Ordered))
        Return res
    End Function

    Public Function dbConfigFromSO(ByVal so As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT * FROM view_config WHERE soNumber = @SO OR order_internal_id = @SO ORDER BY id", res, "@SO", If(so, ""))
        Return res
    End Function

    ''' <summary>
    ''' Search by customer (blank for all), text in serial, TID, PO, builder or sales order, location,
    ''' product and status; "All" and undefined leave a filter out.
    ''' </summary>
    Public Function dbConfigSearch(ByVal cust As String, ByVal search As String, ByVal loc As String, ByVal prod As String, ByVal status As ConfigStatus) As String(,)
        ' Every filter appends its SQL and its parameter together, so the SQL text and args always
        ' match.
        Dim res(-1, -1) As String
        ' The search text is trimmed and wrapped in % on both sides. A blank search becomes "%%",
        ' which leaves the text filter matching any non-NULL value.
        Dim args As New List(Of Object) From {"@Text", "%" & If(search, "").Trim & "%"}
        Dim sql As String = "SELECT * FROM view_config WHERE (CAST(id AS varchar(20)) LIKE @Text OR trackingId LIKE @Text OR po_number LIKE @Text
                             OR builder LIKE @Text OR soNumber LIKE @Text OR custName LIKE @Text) "
        ' In a single-line If, both statements after Then belong to the condition, so the
        ' parameter is added only when its clause is. The same holds for the filters below.
        If If(cust, "") <> "" Then sql &= "AND customer = @Cust " : args.AddRange({"@Cust", cust})
        ' loc is compared directly rather than through If(loc, ""). In Visual Basic, Nothing = ""
        ' is True, so a Nothing location also skips the filter.
        If loc <> "" And loc <> "All" Then sql &= "AND location = @Loc " : args.AddRange({"@Loc", loc})
        If prod <> "" And prod <> "All" Then sql &= "AND product = @Prod " : args.AddRange({"@Prod", prod})
        ' ConfigStatus.undefined means no status filter. Any other value is bound as its integer.
        If status <> ConfigStatus.undefined Then sql &= "AND status = @Status " : args.AddRange({"@Status", CInt(status)})
        ' Newest configurations come first because the id is sorted descending.
        ReadParams(sql & "ORDER BY id DESC", res, args.ToArray)
        Return res
    End Function

    ' Shared filter of the logistics dashboard: B(uild at) or S(hip from), by T(ransfer) or S(hip)
    ' date, transfer A(ll)/Y(es)/N(o).
    Private Function LogisticsWhere(ByVal BorS As String, ByVal loc As String, ByVal swhere As String, ByVal dt As String,
                                    ByVal tran As String, ByVal args As List(Of Object)) As String
        ' Only rows with status 4 are included. BorS "B" filters on buildAt; any other value
        ' filters on shipFrom. swhere "T" uses the transfer date; any other value uses the ship
        ' date.
        Dim sql As String = "WHERE status = 4 "
        sql &= IIf(BorS = "B", "AND buildAt = @Loc ", "AND shipFrom = @Loc ")
        sql &= IIf(swhere = "T", "AND CAST(transferDate AS DATE) = @Dt ", "AND CAST(shipDate AS DATE) = @Dt ")
        ' tran "Y" keeps transfers only and "N" keeps non-transfers, with a NULL transfer counted
        ' as non-transfer. Any other value, such as "A", adds no transfer filter.
        If tran = "Y" Then sql &= "AND transfer = 'Y' "
        If tran = "N" Then sql &= "AND (transfer IS NULL OR transfer <> 'Y') "
        ' The date is reduced to its day with .Date, which matches the CAST(... AS DATE)
        ' comparisons above. CDate throws if dt is not a date, and this happens before the Try in
        ' ReadParams.
        args.AddRange({"@Loc", If(loc, ""), "@Dt", CDate(dt).Date})
        Return sql
    End Function

    ''' <summary>
    ''' The shared filter is built first, filling args, and route and product clauses are appended
    ''' after it. The order of args does not matter, because parameters are matched by name.
    ''' </summary>
    Public Function dbConfigLogistics(ByVal BorS As String, ByVal loc As String, ByVal swhere As String, ByVal dt As String,
                                      ByVal route As String, ByVal tran As String, ByVal prod As String) As String(,)
        Dim res(-1, -1) As String
        Dim args As New List(Of Object)
        Dim sql As String = "SELECT * FROM logi_config " & LogisticsWhere(BorS, loc, swhere, dt, tran, args)
        If route <> "" And route <> "All" Then sql &= "AND shipRoute = @Route " : args.AddRange({"@Route", route})
        If prod <> "" And prod <> "All" Then sql &= "AND product = @Prod " : args.AddRange({"@Prod", prod})
        ReadParams(sql & "ORDER BY shipRoute, routeNum, id", res, args.ToArray)
        Return res
    End Function

    ''' <summary>
    ''' Uses the same LogisticsWhere as dbConfigLogistics without the route and product filters, so
    ''' its list of routes covers every route the dashboard can show for the chosen place, date and
    ''' transfer setting.
    ''' </summary>
    Public Function dbDistinctRoute(ByVal BorS As String, ByVal loc As String, ByVal swhere As String, ByVal dt As String, ByVal tran As String) As String(,)
        Dim res(-1, -1) As String
        Dim args As New List(Of Object)
        Dim sql As String = "SELECT DISTINCT shipRoute FROM logi_config " & LogisticsWhere(BorS, loc, swhere, dt, tran, args)
        ReadParams(sql & "ORDER BY shipRoute", res, args.ToArray)
        Return res
    End Function

    ''' <summary>
    ''' Ordered configurations with ripped metal, built at loc, ordered on or after dt (all open
    ''' ones when dt is blank).
    ''' </summary>
    Public Function dbConfigRipped(ByVal loc As String, ByVal dt As String) As String(,)
        ' Blank dt switches the query from a date range to every rip not yet Complete. In that
        ' case @Dt is bound as Nothing, which AddParams sends as NULL, and the SQL does not
        ' reference it.
        Dim res(-1, -1) As String
        Dim sql As String = "SELECT * FROM view_config WHERE status = 4 AND rip = '1' AND BuildAt = @Loc "
        If dt = "" Then
            sql &= "AND (ripStatus IS NULL OR ripStatus <> 'Complete') "
        Else
            sql &= "AND order_date >= @Dt "
        End If
        ' CObj lets both branches of If have type Object, so the Nothing branch and the Date
        ' branch can be returned from one expression.
        ReadParams(sql & "ORDER BY ship_date, id", res, "@Loc", If(loc, ""), "@Dt", If(dt = "", Nothing, CObj(CDate(dt).Date)))
        Return res
    End Function

    ''' <summary>
    ''' Configurations built at 07 that need ripped metal, ordered on or after dt; rpt "N" keeps
    ''' only those not yet reported.
    ''' </summary>
    Public Function dbConfigRip(ByVal dt As String, ByVal rpt As String) As String(,)
        ' The build place is fixed to '07' in the SQL, unlike dbConfigRipped, which takes it as a
        ' parameter.
        Dim res(-1, -1) As String
        Dim sql As String = "SELECT * FROM view_config WHERE status = 4 AND rip = '1' AND BuildAt = '07' AND order_date >= @Dt "
        If rpt = "N" Then sql &= "AND (ripPrint IS NULL OR ripPrint <> 'Y') "
        ' CDate(dt) runs before ReadParams is entered, so a blank or invalid dt throws to the
        ' caller instead of being caught there.
        ReadParams(sql & "ORDER BY ship_date, id", res, "@Dt", CDate(dt).Date)
        Return res
    End Function

    ''' <summary>
    ''' Only configurations with a non-zero project, built at loc, shipping on or after dt, are
    ''' returned, sorted by ship date and then id.
    ''' </summary>
    Public Function dbConfigProj(ByVal dt As String, ByVal loc As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT * FROM view_config WHERE status = 4 AND project <> 0 AND BuildAt = @Loc AND ship_date >= @Dt
                    ORDER BY ship_date, id", res, "@Loc", If(loc, ""), "@Dt", CDate(dt).Date)
        Return res
    End Function

    ' Configurations cancelled after order (status 12) from the date forward.
    Public Function dbConfigCancelledAfterOrder(ByVal dt As String) As String(,)
        ' last_maintained serves as the cancellation time here. @Dt is the start of the given day,
        ' so every change on that day is included.
        Dim res(-1, -1) As String
        ReadParams("SELECT * FROM view_config WHERE status = @Status AND last_maintained >= @Dt ORDER BY last_maintained, id",
                   res, "@Status", CInt(ConfigStatus.CancelledAfterOrder), "@Dt", CDate(dt).Date)
        Return res
    End Function

    ''' <summary>
    ''' Powder coated configurations (colour names carry "PC"); a blank serial lists every open one.
    ''' </summary>
    Public Function dbConfigPc(ByVal serial As String) As String(,)
        ' A blank serial lists every status 4 row with "PC" anywhere in its colour. A given serial
        ' returns that one configuration, whatever its status or colour.
        Dim res(-1, -1) As String
        If serial = "" Then
            ReadParams("SELECT * FROM view_config WHERE status = 4 AND color LIKE '%PC%' ORDER BY ship_date, id", res)
        Else
            ReadParams("SELECT * FROM view_config WHERE id = @ID", res, "@ID", CLng(serial))
        End If
        Return res
    End Function

    Public Function dbConfigCutSummary(ByVal loc As String, ByVal dt As String, ByVal products As String, ByVal colors As String) As String(,)
        ' Statuses 4, 5 and 7 are included, from the order date forward. An optional build place,
        ' product list and colour list narrow the result.
        Dim res(-1, -1) As String
        Dim args As New List(Of Object) From {"@Dt", CDate(dt).Date}
        Dim sql As String = "SELECT id, qty, BuildAt, product, custName, color FROM view_config
                             WHERE status IN (4, 5, 7) AND order_date >= @Dt "
        If loc <> "" And loc <> "All" Then sql &= "AND BuildAt = @Loc " : args.AddRange({"@Loc", loc})
        Dim p() As String = SplitList(products)
        ' The "p" and "c" prefixes keep the product and colour parameter names apart, so both IN
        ' lists can share one args list: @p0, @p1 and @c0, @c1.
        If p.Length > 0 Then sql &= String.Format("AND product IN ({0}) ", InList("p", p, args))
        Dim c() As String = SplitList(colors)
        If c.Length > 0 Then sql &= String.Format("AND color IN ({0}) ", InList("c", c, args))
        ReadParams(sql & "ORDER BY id", res, args.ToArray)
        Return res
    End Function

    Public Function dbShipReview(ByVal loc As String, ByVal dt As String) As String(,)
        ' The LEFT JOIN returns one row per assembly line of the configuration. A configuration
        ' with no 'A' lines still appears once, with NULL item, quantities and bin.
        Dim res(-1, -1) As String
        ' In the CASE, a NULL qty_done fails both tests, so a configuration without assembly lines
        ' shows 'Open'. For example, qty 4 with qty_done 4 gives 'Built', and qty 4 with qty_done
        ' 1 gives 'In Progress'.
        ReadParams("SELECT c.shipFrom, c.soNumber, c.trackingId, cu.customer, c.ship_date, c.unitRt, c.id, c.product, c.qty, c.weight,
                           t.item_code, t.qty, t.qty_done, t.bin,
                           CASE WHEN t.qty_done >= t.qty THEN 'Built' WHEN t.qty_done > 0 THEN 'In Progress' ELSE 'Open' END,
                           c.userPrice
                    FROM tbl_config AS c LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
                         LEFT JOIN tbl_trans_log AS t ON t.serial = c.id AND t.tran_type = 'A'
                    WHERE c.status = 4 AND c.shipFrom = @Loc AND c.ship_date <= @Dt
                    ORDER BY c.ship_date, c.id", res, "@Loc", If(loc, ""), "@Dt", CDate(dt).Date)
        ' c.ship_date <= @Dt includes every open configuration due on or before the date, not just
        ' that day.
        Return res
    End Function

    ''' <summary>
    ''' The rip assembly row logged when the rip is printed: tran_type A with nsid serial*100+10,
    ''' in view_TransLog order.
    ''' </summary>
    Public Function dbGetRIPAssembly(ByVal serial As String) As String()
        ' For serial 1234, nsid is 1234 * 100 + 10 = 123410, bound as the text "123410" because of
        ' CStr. Serial is also bound as a Long through CLng.
        Dim res As String() = {}
        ReadParams_R("SELECT * FROM view_TransLog WHERE serial = @Serial AND tran_type = 'A' AND nsid = @Nsid", res,
                     "@Serial", CLng(serial), "@Nsid", CStr(CLng(serial) * 100 + 10))
        Return res
    End Function

    ''' <summary>
    ''' The transfer order (nsid) of the powder coat assembly, or "" when none was made.
    ''' </summary>
    Public Function dbPowdercoatTransfer(ByVal serial As String) As String
        ' Only the first nsid returned is used. A row whose nsid is NULL gives "" through
        ' If(res(0), "").
        Dim res As String() = {}
        ReadParams_C("SELECT nsid FROM tbl_trans_log WHERE serial = @Serial AND tran_type = 'T' AND item_type = 'P'", res, "@Serial", CLng(serial))
        If res.Length = 0 Then Return ""
        Return If(res(0), "")
    End Function

#End Region

#Region " Proof of Delivery "

    ''' <summary>
    ''' ExecuteScalar returns Nothing when no row exists and DBNull when the signature is NULL, so
    ''' both cases return Nothing.
    ''' </summary>
    Public Function dbReadPOD_Img(ByVal serial As String) As Image
        Using con As New SqlConnection(sCon)
            con.Open()
            Using cmd As New SqlCommand("SELECT signature FROM tbl_POD WHERE serial = @ID", con)
                cmd.Parameters.AddWithValue("@ID", CLng(serial))
                Dim blob As Object = cmd.ExecuteScalar()
                If blob Is Nothing OrElse IsDBNull(blob) Then Return Nothing
                ' The blob is cast directly to a byte array. The image is copied into a new Bitmap
                ' so that it stays usable after the MemoryStream is closed by its Using block.
                Using ms As New IO.MemoryStream(CType(blob, Byte()))
                    Return New Bitmap(Image.FromStream(ms))
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns id and notes of the manifest as a two-element row. With no row, {"0", ""} is
    ''' returned so callers can always index res(0) and res(1).
    ''' </summary>
    Public Function dbPOD_manifestNotes(ByVal manifestID As String) As String()
        Dim res As String() = {}
        ReadParams_R("SELECT id, notes FROM tbl_POD_manifest WHERE manifestID = @M", res, "@M", If(manifestID, ""))
        If res.Length = 0 Then Return {"0", ""}
        ' A NULL id comes back as Nothing and is replaced with "0", matching the no-row case
        ' above.
        If res(0) Is Nothing Then res(0) = "0"
        Return res
    End Function

#End Region

#Region " Contracts "

    ''' <summary>
    ''' The column order here sets the record layout: 0 id, 1 customer number, 2 customer name, 3
    ''' type, 4 type name, 5 door, 6 opening, 7 rtn, 8 height, 9 colour, 10 glass, 11 plus, 12
    ''' minus, 13 price, 14 created, 15 lastMaint, 16 active, 17 rangeFrom, 18 rangeTo, 19 note, 20
    ''' rip, 21 oos. AddContractParams reads record by these indexes.
    ''' </summary>
    Private Const ContractSelect As String = "SELECT k.id, k.customer, cu.customer, k.type, t.name, k.door, k.opening, k.rtn, k.height,
                           k.color, k.glass, k.plus, k.minus, k.price, k.created, k.lastMaint, k.active, k.rangeFrom, k.rangeTo,
                           k.note, k.rip, k.oos
                    FROM tblContract AS k LEFT JOIN tbl_customers AS cu ON cu.number = k.customer
                         LEFT JOIN tblContractType AS t ON t.id = k.type "

    ''' <summary>
    ''' Contract types in id order: id in column 0 and name in column 1.
    ''' </summary>
    Public Function dbContractTypes() As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT id, name FROM tblContractType ORDER BY id", res)
        Return res
    End Function

    Public Function dbGetContracts() As String(,)
        Dim res(-1, -1) As String
        ' ContractSelect ends in a space, so WHERE and ORDER BY clauses can be appended directly.
        ReadParams(ContractSelect & "ORDER BY cu.customer, k.type, k.door, k.opening", res)
        Return res
    End Function

    ''' <summary>
    ''' Fetches one contract as a single row in ContractSelect layout, the same layout
    ''' dbInsertContractPrice and dbUpdateContractPrice expect in record.
    ''' </summary>
    Public Function dbGetContracts(ByVal id As Integer) As String()
        Dim res As String() = {}
        ReadParams_R(ContractSelect & "WHERE k.id = @ID", res, "@ID", id)
        Return res
    End Function

    ''' <summary>
    ''' Active contracts of one customer and type for a hardware colour and glass.
    ''' </summary>
    Public Function dbGetContracts(ByVal cust As Integer, ByVal type As Integer, ByVal color As String, ByVal glass As String) As String(,)
        ' Only active contracts are returned, ordered by door and opening.
        Dim res(-1, -1) As String
        ReadParams(ContractSelect & "WHERE k.customer = @Cust AND k.type = @Type AND k.color = @Color AND k.glass = @Glass AND k.active = 1
                    ORDER BY k.door, k.opening", res, "@Cust", cust, "@Type", type, "@Color", If(color, ""), "@Glass", If(glass, ""))
        Return res
    End Function

    ''' <summary>
    ''' Every contract with the same key as the one being entered, for the overlap check.
    ''' </summary>
    Public Function dbGetContracts(ByVal cust As Integer, ByVal type As Integer, ByVal door As Double, ByVal rtn As Double,
                                   ByVal height As Double, ByVal color As String, ByVal glass As String) As String(,)
        ' Matches every key column but the opening, whether active or not, and orders by rangeFrom
        ' so neighbouring ranges come next to each other.
        Dim res(-1, -1) As String
        ReadParams(ContractSelect & "WHERE k.customer = @Cust AND k.type = @Type AND k.door = @Door AND k.rtn = @Rtn
                    AND k.height = @Height AND k.color = @Color AND k.glass = @Glass ORDER BY k.rangeFrom", res,
                   "@Cust", cust, "@Type", type, "@Door", door, "@Rtn", rtn, "@Height", height, "@Color", If(color, ""), "@Glass", If(glass, ""))
        Return res
    End Function

    ''' <summary>
    ''' record follows the dbGetContracts row layout; returns the new contract id. A contract with
    ''' the same key throws.
    ''' </summary>
    Public Function dbInsertContractPrice(ByVal record() As String) As String
        ' OUTPUT inserted.id makes the INSERT return the new id as a one-row result, which
        ' ExecuteScalar reads. The id is returned as text through CStr.
        dbSession()
        Using con As New SqlConnection(sCon)
            con.Open()
            Using cmd As New SqlCommand("INSERT INTO tblContract (customer, type, door, opening, rtn, height, color, glass, plus, minus,
                                                 price, active, rangeFrom, rangeTo, note, rip, oos, createdBy, created)
                                         OUTPUT inserted.id
                                         VALUES (@Cust, @Type, @Door, @Open, @Rtn, @Height, @Color, @Glass, @Plus, @Minus,
                                                 @Price, @Active, @From, @To, @Note, @Rip, @Oos, @User, @Time)", con)
                ' The shared parameters come from record. @Time is added separately because the
                ' insert stamps created while the update stamps lastMaint.
                AddContractParams(cmd, record)
                cmd.Parameters.AddWithValue("@Time", Now)
                Return CStr(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Only price fields, range, active, note, rip and oos are rewritten. Customer, type, door,
    ''' opening, rtn, height, colour and glass are bound by AddContractParams, but the SET list
    ''' leaves them as stored.
    ''' </summary>
    Public Sub dbUpdateContractPrice(ByVal record() As String)
        dbSession()
        Using con As New SqlConnection(sCon)
            con.Open()
            Using cmd As New SqlCommand("UPDATE tblContract SET plus = @Plus, minus = @Minus, price = @Price, active = @Active,
                                                rangeFrom = @From, rangeTo = @To, note = @Note, rip = @Rip, oos = @Oos,
                                                maintBy = @User, lastMaint = @Time
                                         WHERE id = @ID", con)
                AddContractParams(cmd, record)
                cmd.Parameters.AddWithValue("@Time", Now)
                ' The contract id comes from record(0), the id column of the ContractSelect
                ' layout.
                cmd.Parameters.AddWithValue("@ID", CInt(record(0)))
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' record(2), (4), (14), (15), (17) and (18) are not read. The range columns are recomputed
    ''' from opening, plus and minus on every save, so any rangeFrom or rangeTo in record is
    ''' ignored.
    ''' </summary>
    Private Sub AddContractParams(ByVal cmd As SqlCommand, ByVal record() As String)
        ' opening is read once and used both as the @Open value and as the base of the range
        ' below.
        Dim opening As Double = dbl(record(6))
        cmd.Parameters.AddWithValue("@Cust", CInt(record(1)))
        cmd.Parameters.AddWithValue("@Type", CInt(dbl(record(3))))
        cmd.Parameters.AddWithValue("@Door", dbl(record(5)))
        cmd.Parameters.AddWithValue("@Open", opening)
        cmd.Parameters.AddWithValue("@Rtn", dbl(record(7)))
        cmd.Parameters.AddWithValue("@Height", dbl(record(8)))
        cmd.Parameters.AddWithValue("@Color", If(record(9), ""))
        cmd.Parameters.AddWithValue("@Glass", If(record(10), ""))
        cmd.Parameters.AddWithValue("@Plus", dbl(record(11)))
        cmd.Parameters.AddWithValue("@Minus", dbl(record(12)))
        cmd.Parameters.AddWithValue("@Price", dbl(record(13)))
        cmd.Parameters.AddWithValue("@Active", CInt(dbl(record(16))))
        ' The stored range is the opening less minus up to the opening plus plus.
        cmd.Parameters.AddWithValue("@From", opening - dbl(record(12)))
        cmd.Parameters.AddWithValue("@To", opening + dbl(record(11)))
        cmd.Parameters.AddWithValue("@Note", If(record(19), ""))
        cmd.Parameters.AddWithValue("@Rip", dbl(record(20)))
        cmd.Parameters.AddWithValue("@Oos", dbl(record(21)))
        ' MyUser(1) is bound as @User, which the insert writes to createdBy and the update to
        ' maintBy.
        cmd.Parameters.AddWithValue("@User", MyUser(1))
    End Sub

    ''' <summary>
    ''' id is converted with CInt, so a non-numeric id throws before the statement runs.
    ''' </summary>
    Public Sub dbDeleteContract(ByVal id As String)
        dbSession()
        ExecParams("DELETE FROM tblContract WHERE id = @ID", "@ID", CInt(id))
    End Sub

    ''' <summary>
    ''' Contracts with their ordered configurations between two dates: units sold, BOM and sold value.
    ''' </summary>
    Public Function dbGetContractActivity(ByVal start As String, ByVal [end] As String) As String(,)
        ' The INNER JOIN keeps only contracts with at least one configuration in statuses 4, 5 or
        ' 7 in the period, whether or not the contract is still active. Values are
        ' quantity-weighted: a configuration with qty 3 and userPrice 100 adds 3 units and 300
        ' sold.
        Dim res(-1, -1) As String
        ' @End is exclusive. For start 1/1 and end 2/1, January orders are counted and orders on
        ' 2/1 are not.
        ReadParams("SELECT k.id, cu.customer, t.name, k.rangeFrom, k.rangeTo, k.door, k.height, k.rtn, k.color, k.glass,
                           SUM(c.qty), SUM(c.bomPrice * c.qty), SUM(c.userPrice * c.qty)
                    FROM tblContract AS k INNER JOIN tbl_config AS c ON c.contractId = k.id
                         LEFT JOIN tbl_customers AS cu ON cu.number = k.customer
                         LEFT JOIN tblContractType AS t ON t.id = k.type
                    WHERE c.status IN (4, 5, 7) AND c.order_date >= @Start AND c.order_date < @End
                    GROUP BY k.id, cu.customer, t.name, k.rangeFrom, k.rangeTo, k.door, k.height, k.rtn, k.color, k.glass
                    ORDER BY cu.customer, k.id", res, "@Start", CDate(start).Date, "@End", CDate([end]).Date)
        Return res
    End Function

    ''' <summary>
    ''' Active contracts with no ordered configuration between two dates.
    ''' </summary>
    Public Function dbGetContractsInactive(ByVal start As String, ByVal [end] As String) As String(,)
        ' This is the counterpart of dbGetContractActivity for active contracts. It uses the same
        ' statuses and the same half-open date range, so within one period each active contract
        ' appears in exactly one of the two reports.
        Dim res(-1, -1) As String
        ReadParams("SELECT k.id, cu.customer, t.name, k.rangeFrom, k.rangeTo, k.door, k.height, k.rtn, k.color, k.glass
                    FROM tblContract AS k LEFT JOIN tbl_customers AS cu ON cu.number = k.customer
                         LEFT JOIN tblContractType AS t ON t.id = k.type
                    WHERE k.active = 1 AND NOT EXISTS (SELECT * FROM tbl_config AS c WHERE c.contractId = k.id
                          AND c.status IN (4, 5, 7) AND c.order_date >= @Start AND c.order_date < @End)
                    ORDER BY cu.customer, k.id", res, "@Start", CDate(start).Date, "@End", CDate([end]).Date)
        Return res
    End Function

    ' Contract changes are logged by frmContracts with logScan code 170, subject "Customer {number}"
    ' and an event starting "Contract {id} ".
    Public Function dbContractChangesFromLog(ByVal id As String) As String(,)
        ' The trailing space in "Contract {0} %" keeps id 12 from also matching entries for
        ' contract 123.
        Dim res(-1, -1) As String
        ReadParams("SELECT time_stamp, event, user_name FROM tbl_scan_log WHERE serial = 170 AND event LIKE @Ev ORDER BY time_stamp",
                   res, "@Ev", String.Format("Contract {0} %", id))
        Return res
    End Function

    ''' <summary>
    ''' Matches item_code exactly, as "Customer 12" for customer 12, so only that customer's
    ''' contract entries are returned.
    ''' </summary>
    Public Function dbCustContractChanges(ByVal cust As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT time_stamp, event, user_name FROM tbl_scan_log WHERE serial = 170 AND item_code = @Cust ORDER BY time_stamp",
                   res, "@Cust", String.Format("Customer {0}", cust))
        Return res
    End Function

    ''' <summary>
    ''' All contract change entries across customers, each with the customer name in place of the
    ''' subject where one is found.
    ''' </summary>
    Public Function dbAllCustContractChanges() As String(,)
        Return dbCustomerLog(170)
    End Function

    ' Log entries of one code whose subject is "Customer {number}", with the customer's name.
    Private Function dbCustomerLog(ByVal code As Integer) As String(,)
        ' REPLACE strips "Customer " from the subject so the rest can be compared with the
        ' customer number as text. When no customer matches, COALESCE falls back to the raw
        ' subject, such as "Customer 12".
        Dim res(-1, -1) As String
        ReadParams("SELECT s.time_stamp, COALESCE(cu.customer, s.item_code), s.event, s.user_name
                    FROM tbl_scan_log AS s LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = REPLACE(s.item_code, 'Customer ', '')
                    WHERE s.serial = @Code ORDER BY s.time_stamp", res, "@Code", code)
        Return res
    End Function

#End Region

#Region " Customers "

    ' Customer price changes are logged with code 150, default changes with 160.
    Public Function dbAllCustomerChanges() As String(,)
        ' Same join as dbCustomerLog, but over codes 150, 160 and 170 together, so price, default
        ' and contract changes appear in one list in time order.
        Dim res(-1, -1) As String
        ReadParams("SELECT s.time_stamp, COALESCE(cu.customer, s.item_code), s.event, s.user_name
                    FROM tbl_scan_log AS s LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = REPLACE(s.item_code, 'Customer ', '')
                    WHERE s.serial IN (150, 160, 170) ORDER BY s.time_stamp", res)
        Return res
    End Function

    ''' <summary>
    ''' Default changes (code 160) of one customer, matched on the exact subject "Customer
    ''' {number}".
    ''' </summary>
    Public Function dbcustDefaultChanges(ByVal cust As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT time_stamp, event, user_name FROM tbl_scan_log WHERE serial = 160 AND item_code = @Cust ORDER BY time_stamp",
                   res, "@Cust", String.Format("Customer {0}", cust))
        Return res
    End Function

    ''' <summary>
    ''' cust is converted with CInt and price goes through dbl before binding. A non-numeric
    ''' customer throws before the insert runs.
    ''' </summary>
    Public Sub dbAddCustomerPrice(ByVal cust As String, ByVal part As String, ByVal price As String)
        dbSession()
        ExecParams("INSERT INTO tbl_customer_price (customer, part, price) VALUES (@Cust, @Part, @Price)",
                   "@Cust", CInt(cust), "@Part", If(part, ""), "@Price", dbl(price))
    End Sub

    ''' <summary>
    ''' Updates the price of an existing customer and part pair. If the pair does not exist, no row
    ''' changes and no error is raised.
    ''' </summary>
    Public Sub dbChangeCustomerPrice(ByVal cust As String, ByVal part As String, ByVal price As String)
        dbSession()
        ExecParams("UPDATE tbl_customer_price SET price = @Price WHERE customer = @Cust AND part = @Part",
                   "@Cust", CInt(cust), "@Part", If(part, ""), "@Price", dbl(price))
    End Sub

    ''' <summary>
    ''' Removes the customer price for one part. A missing pair deletes nothing and does not throw.
    ''' </summary>
    Public Sub dbDeleteCustomerPrice(ByVal cust As String, ByVal part As String)
        dbSession()
        ExecParams("DELETE FROM tbl_customer_price WHERE customer = @Cust AND part = @Part", "@Cust", CInt(cust), "@Part", If(part, ""))
    End Sub

    ''' <summary>
    ''' Parts that can carry a customer price: every part not disabled ("_" prefix).
    ''' </summary>
    Public Function dbGetValidParts() As String(,)
        Dim res(-1, -1) As String
        ' ESCAPE '\' makes the underscore literal. Without it, '_%' would match any non-empty item
        ' id and the list would come back empty.
        ReadParams("SELECT itemid, description FROM tbl_heavy_parts WHERE itemid NOT LIKE '\_%' ESCAPE '\' ORDER BY itemid", res)
        Return res
    End Function

    ''' <summary>
    ''' With no customer, the report covers every customer, sorted by customer name and then part.
    ''' </summary>
    Public Function dbCustPricingReport() As String(,)
        Return dbCustPricingReport("")
    End Function

    Public Function dbCustPricingReport(ByVal cust As String) As String(,)
        Dim res(-1, -1) As String
        Dim sql As String = "SELECT p.customer, cu.customer, p.part, h.description, p.price, h.uom
                             FROM tbl_customer_price AS p LEFT JOIN tbl_customers AS cu ON cu.number = p.customer
                                  LEFT JOIN tbl_heavy_parts AS h ON h.itemid = p.part "
        ' A Nothing or blank customer lists every customer price. Otherwise only that customer's
        ' rows are returned, by part, and cust must convert with CInt.
        If If(cust, "") = "" Then
            ReadParams(sql & "ORDER BY cu.customer, p.part", res)
        Else
            ReadParams(sql & "WHERE p.customer = @Cust ORDER BY p.part", res, "@Cust", CInt(cust))
        End If
        Return res
    End Function

    ''' <summary>
    ''' Price changes (code 150) of every customer, with customer names through dbCustomerLog.
    ''' </summary>
    Public Function dbPricingChangeReport() As String(,)
        Return dbCustomerLog(150)
    End Function

    ''' <summary>
    ''' Price changes of one customer only, matched on the exact subject "Customer {number}".
    ''' </summary>
    Public Function dbPricingChangeReport(ByVal cust As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT time_stamp, event, user_name FROM tbl_scan_log WHERE serial = 150 AND item_code = @Cust ORDER BY time_stamp",
                   res, "@Cust", String.Format("Customer {0}", cust))
        Return res
    End Function

#End Region

#Region " Parts "

    ''' <summary>
    ''' One part in tbl_heavy_parts order: heavyPart (0-10), then second UOM (11), its value (12),
    ''' third UOM (13), its value (14), WIP flag (15) and cost (16). A missing part gives elements
    ''' that are all Nothing.
    ''' </summary>
    Public Function dbGetPartinfo(ByVal part As String) As String()
        ' ReadParams_R swallows errors, so a failed query also ends in the ReDim below.
        Dim res As String() = {}
        ReadParams_R("SELECT * FROM tbl_heavy_parts WHERE itemid = @Part", res, "@Part", If(part, ""))
        ' ReDim res(16) gives 17 elements, indexes 0 to 16, matching the highest index of the
        ' column layout, so callers can index any column without checking the length.
        If res.Length = 0 Then ReDim res(16)
        Return res
    End Function

    ''' <summary>
    ''' The names of the parameters are fixed in PartArgs, which is shared with dbUpdatePart so that
    ''' insert and update bind the fields the same way.
    ''' </summary>
    Public Sub dbAddPart(ByVal itemID As String, ByVal desc As String, ByVal oldDesc As String, ByVal uom As String, ByVal price As Double,
                         ByVal internalID As Single, ByVal groupCode As Object, ByVal colorCode As Object, ByVal flag As String,
                         ByVal uomVal As Single, ByVal weight As Double, ByVal uom2 As String, ByVal uom2Val As Single,
                         ByVal uom3 As String, ByVal uom3Val As Single, ByVal wip As Object, ByVal cost As Object)
        dbSession()
        ExecParams("INSERT INTO tbl_heavy_parts (itemid, description, oldDesc, uom, price, internalId, groupCode, colorCode, hClass,
                                                 number, weight, altUom, altUomVal, uom3, uom3Val, wip, cost)
                    VALUES (@Item, @Desc, @Old, @Uom, @Price, @Internal, @Group, @Color, @Flag, @UomVal, @Weight,
                            @Uom2, @Uom2Val, @Uom3, @Uom3Val, @Wip, @Cost)",
                   PartArgs(itemID, desc, oldDesc, uom, price, internalID, groupCode, colorCode, flag, uomVal, weight, uom2, uom2Val, uom3, uom3Val, wip, cost))
    End Sub

    ''' <summary>
    ''' originalID locates the row, so itemID may differ from it and the update then renames the
    ''' part.
    ''' </summary>
    Public Sub dbUpdatePart(ByVal originalID As String, ByVal itemID As String, ByVal desc As String, ByVal oldDesc As String, ByVal uom As String,
                            ByVal price As Double, ByVal internalID As Single, ByVal groupCode As Object, ByVal colorCode As Object,
                            ByVal flag As String, ByVal uomVal As Single, ByVal weight As Double, ByVal uom2 As String, ByVal uom2Val As Single,
                            ByVal uom3 As String, ByVal uom3Val As Single, ByVal wip As Object, ByVal cost As Object)
        dbSession()
        ' PartArgs returns a fixed array, so it is copied into a List before @Original is
        ' appended.
        Dim args As New List(Of Object)(PartArgs(itemID, desc, oldDesc, uom, price, internalID, groupCode, colorCode, flag, uomVal, weight, uom2, uom2Val, uom3, uom3Val, wip, cost))
        args.AddRange({"@Original", If(originalID, "")})
        ExecParams("UPDATE tbl_heavy_parts SET itemid = @Item, description = @Desc, oldDesc = @Old, uom = @Uom, price = @Price,
                    internalId = @Internal, groupCode = @Group, colorCode = @Color, hClass = @Flag, number = @UomVal, weight = @Weight,
                    altUom = @Uom2, altUomVal = @Uom2Val, uom3 = @Uom3, uom3Val = @Uom3Val, wip = @Wip, cost = @Cost
                    WHERE itemid = @Original", args.ToArray)
    End Sub

    ''' <summary>
    ''' Returns the name/value pairs ExecParams expects. internalID is rounded to an Integer by
    ''' CInt, and wip goes through dbl before CInt.
    ''' </summary>
    Private Function PartArgs(ByVal itemID As String, ByVal desc As String, ByVal oldDesc As String, ByVal uom As String, ByVal price As Double,
                              ByVal internalID As Single, ByVal groupCode As Object, ByVal colorCode As Object, ByVal flag As String,
                              ByVal uomVal As Single, ByVal weight As Double, ByVal uom2 As String, ByVal uom2Val As Single,
                              ByVal uom3 As String, ByVal uom3Val As Single, ByVal wip As Object, ByVal cost As Object) As Object()
        ' Group and colour codes arrive as a number or DBNull.
        Return {"@Item", If(itemID, ""), "@Desc", If(desc, ""), "@Old", If(oldDesc, ""), "@Uom", If(uom, ""), "@Price", price,
                "@Internal", CInt(internalID), "@Group", If(IsDBNull(groupCode), groupCode, CObj(CStr(groupCode))),
                "@Color", If(IsDBNull(colorCode), colorCode, CObj(CStr(colorCode))), "@Flag", If(flag, ""), "@UomVal", uomVal,
                "@Weight", weight, "@Uom2", If(uom2, ""), "@Uom2Val", uom2Val, "@Uom3", If(uom3, ""), "@Uom3Val", uom3Val,
                "@Wip", CInt(dbl(wip)), "@Cost", dbl(cost)}
    End Function

    ''' <summary>
    ''' Deletes by exact item id. A missing part deletes nothing and does not throw.
    ''' </summary>
    Public Sub dbDeletePart(ByVal part As String)
        dbSession()
        ExecParams("DELETE FROM tbl_heavy_parts WHERE itemid = @Part", "@Part", If(part, ""))
    End Sub

    ''' <summary>
    ''' Parts for the maintenance list, filtered by text in item or description, colour filter index
    ''' (0 all, 8 no colour, otherwise the colour code) and category filter index (0 all, 1-12 group
    ''' code 0-11, then disabled, WIP, stock door kit, stock glass and tempered glass).
    ''' </summary>
    Public Function dbPartsMaintainence(ByVal search As String, ByVal color As Integer, ByVal category As Integer) As String(,)
        ' Each colour and category choice appends its clause. Only choices with a variable value
        ' add a parameter to args.
        Dim res(-1, -1) As String
        Dim args As New List(Of Object) From {"@Text", "%" & If(search, "").Trim & "%"}
        Dim sql As String = "SELECT * FROM tbl_heavy_parts WHERE (itemid LIKE @Text OR description LIKE @Text OR oldDesc LIKE @Text) "
        ' Colour 8 selects parts with no colour code, either NULL or empty. Other non-zero values
        ' filter on that number as text, so colour 3 gives colorCode = '3'.
        If color = 8 Then
            sql &= "AND (colorCode IS NULL OR colorCode = '') "
        ElseIf color = 9 Then
            ' The filter's last entry (DA) is colour code 9, Dark Anodized.
            sql &= "AND colorCode = '9' "
        ElseIf color > 0 Then
            sql &= "AND colorCode = @Color " : args.AddRange({"@Color", CStr(color)})
        End If
        ' Category 13 and any value outside the listed cases add no category filter, so all
        ' categories are shown for them.
        Select Case category
            Case 1 To 12
                ' Group code is category minus one, so category 1 gives group "0" and 12 gives
                ' "11". Disabled parts, whose id starts with "_", are excluded from these group
                ' filters.
                sql &= "AND groupCode = @Group AND itemid NOT LIKE '\_%' ESCAPE '\' " : args.AddRange({"@Group", CStr(category - 1)})
            Case 14
                ' Category 14 lists only disabled parts, the ones whose item id starts with a
                ' literal underscore.
                sql &= "AND itemid LIKE '\_%' ESCAPE '\' "
            Case 15
                sql &= "AND wip = 1 "
            Case 16
                sql &= "AND itemid LIKE 'SD%' "
            Case 17
                sql &= "AND itemid LIKE 'G-%' "
            Case 18
                sql &= "AND itemid LIKE 'TG-%' "
        End Select
        ReadParams(sql & "ORDER BY itemid", res, args.ToArray)
        Return res
    End Function

    ' Part changes are logged with code 200 and the item id as subject.
    Public Function dbPartChangeReport(ByVal part As String) As String(,)
        Dim res(-1, -1) As String
        ' Part changes (code 200) matched on the exact item id, oldest first.
        ReadParams("SELECT time_stamp, item_code, event, user_name FROM tbl_scan_log WHERE serial = 200 AND item_code = @Part ORDER BY time_stamp",
                   res, "@Part", If(part, ""))
        Return res
    End Function

    ''' <summary>
    ''' Extrusions for the cut summary: parts in the metal groups (Pacific, Atlantic, Gulf).
    ''' </summary>
    Public Function dbExtList_Parts() As String(,)
        ' The group codes are compared as text, so each grpCode value is converted to its integer
        ' and then to a string before it is bound.
        Dim res(-1, -1) As String
        ReadParams("SELECT itemid, description FROM tbl_heavy_parts WHERE groupCode IN (@G1, @G2, @G3) ORDER BY itemid", res,
                   "@G1", CStr(CInt(grpCode.metals)), "@G2", CStr(CInt(grpCode.AtlMetal)), "@G3", CStr(CInt(grpCode.GulMetal)))
        Return res
    End Function

#End Region

#Region " Print Log "

    ''' <summary>
    ''' serial is passed through CStr, and the user name is MyUser(3).
    ''' </summary>
    Public Sub dbLogPrintEvent(ByVal serial As String, ByVal dept As String, ByVal message As String)
        ' The message passes through _Left with 255 before it is bound.
        ExecParams("INSERT INTO tbl_print_log (serial, message, dept, user_name) VALUES (@Serial, @Msg, @Dept, @User)",
                   "@Serial", CStr(serial), "@Msg", _Left(If(message, ""), 255), "@Dept", If(dept, ""), "@User", MyUser(3))
    End Sub

    ''' <summary>
    ''' One department's print log for one serial, oldest first.
    ''' </summary>
    Public Function dbGetPrintLogEvents(ByVal serial As String, ByVal dept As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT stamp, message FROM tbl_print_log WHERE serial = @Serial AND dept = @Dept ORDER BY stamp", res,
                   "@Serial", If(serial, ""), "@Dept", If(dept, ""))
        Return res
    End Function

    ''' <summary>
    ''' CDate(start) keeps any time of day in start, unlike most date filters here, which use .Date.
    ''' Rows are returned newest first.
    ''' </summary>
    Public Function dbGetUserPrintLogEvents(ByVal dept As String, ByVal user As String, ByVal start As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT stamp, serial, message FROM tbl_print_log WHERE dept = @Dept AND user_name = @User AND stamp >= @Start
                    ORDER BY stamp DESC", res, "@Dept", If(dept, ""), "@User", If(user, ""), "@Start", CDate(start))
        Return res
    End Function

#End Region

#Region " WIP and Stock "

    ''' <summary>
    ''' Logs a transaction with its item type and quantity done given by the caller.
    ''' </summary>
    Public Sub dblogTransaction(ByVal serial As String, ByVal item As String, ByVal typ As String, ByVal buildAt As String,
                                ByVal shipAt As String, ByVal nsid As String, ByVal nsName As String, ByVal qty As String,
                                ByVal itemType As String, ByVal sqft As Single, ByVal qtyDone As String, ByVal due As String, ByVal bin As String)
        ' A non-empty due is rewritten as MM/dd/yyyy. A blank due is stored as "", not NULL,
        ' because it is passed as a String rather than Nothing.
        If due <> "" Then due = CDate(due).ToString("MM/dd/yyyy")
        ' location receives the same value as ship_at, and the quantities go through dbl before
        ' binding.
        ExecParams("INSERT INTO tbl_trans_log (serial, item_code, tran_type, build_at, ship_at, nsid, ns_name, qty, item_type,
                                               qty_done, location, bin, user_name, due, sqft)
                    VALUES (@Serial, @Item, @Typ, @BuildAt, @ShipAt, @NSID, @NsName, @qty, @itmTyp, @Done, @Loc, @bin, @user_name, @due, @sqft)",
                   "@Serial", CStr(serial), "@Item", If(item, ""), "@Typ", If(typ, ""), "@BuildAt", If(buildAt, ""), "@ShipAt", If(shipAt, ""),
                   "@NSID", If(nsid, ""), "@NsName", If(nsName, ""), "@qty", dbl(qty), "@itmTyp", If(itemType, ""), "@Done", dbl(qtyDone),
                   "@Loc", If(shipAt, ""), "@bin", If(bin, ""), "@user_name", MyUser(3), "@due", due, "@sqft", sqft)
    End Sub

    ''' <summary>
    ''' Closes a work order (its number, ns_name) at the finished quantity, so nothing stays outstanding.
    ''' </summary>
    Public Sub dbCloseTransaction(ByVal woId As String, ByVal qty As Integer)
        ' qty and qty_done are both set to the finished quantity, so the work order no longer
        ' satisfies qty_done < qty and leaves dbGetOpenWipWorkOrders and dbGetWIP_Pipeline. Every
        ' 'W' row with that ns_name is changed.
        ExecParams("UPDATE tbl_trans_log SET qty = @qty, qty_done = @qty WHERE ns_name = @name AND tran_type = 'W'", "@qty", qty, "@name", If(woId, ""))
    End Sub

    ''' <summary>
    ''' Open work orders built at loc: part, description, location, work order id and name, qty,
    ''' done, due and the assembly's internal id. Without all, only those due today or before.
    ''' </summary>
    Public Function dbGetOpenWipWorkOrders(ByVal loc As String, ByVal all As Boolean) As String(,)
        ' The LEFT JOIN keeps a work order even when its item is not in tbl_heavy_parts, with NULL
        ' description and internal id.
        Dim res(-1, -1) As String
        Dim sql As String = "SELECT t.item_code, h.description, t.build_at, t.nsid, t.ns_name, t.qty, t.qty_done, t.due, h.internalId
                             FROM tbl_trans_log AS t LEFT JOIN tbl_heavy_parts AS h ON h.itemid = t.item_code
                             WHERE t.tran_type = 'W' AND t.build_at = @Loc AND t.qty_done < t.qty "
        ' Work with no due date, NULL or empty, is treated as due and stays in the list.
        If Not all Then sql &= "AND (t.due IS NULL OR t.due = '' OR CAST(t.due AS DATE) <= @Today) "
        ' The location goes through _Left with 2 before it is bound. @Today is bound even when all
        ' is True and the due clause is absent.
        ReadParams(sql & "ORDER BY t.item_code, t.ns_name", res, "@Loc", _Left(loc, 2), "@Today", Today)
        Return res
    End Function

    ' Rows in tbl_trans_log order with the last column replaced by a date (the due date for open
    ' work, the build date for built work).
    Private Const WipColumns As String = "serial, item_code, tran_type, build_at, ship_at, nsid, ns_name, time_stamp, qty, item_type,
                                          qty_done, location, bin, user_name, due, "

    ''' <summary>
    ''' Appending "due" after WipColumns puts the due date in both columns 14 and 15, keeping the
    ''' row as wide as dbGetWIP_Built's.
    ''' </summary>
    Public Function dbGetWIP_Pipeline(ByVal loc As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT " & WipColumns & "due FROM tbl_trans_log
                    WHERE tran_type = 'W' AND build_at = @Loc AND qty_done < qty ORDER BY item_code", res, "@Loc", If(loc, ""))
        Return res
    End Function

    ''' <summary>
    ''' Work built at loc since yesterday, on a Monday since Friday (builds logged with tran_type B).
    ''' </summary>
    Public Function dbGetWIP_Built(ByVal loc As String) As String(,)
        ' On a Monday the window starts on Friday (-3 days). On any other day it starts on the
        ' previous day. Today has no time part, so the window begins at midnight.
        Dim res(-1, -1) As String
        ReadParams("SELECT " & WipColumns & "CAST(time_stamp AS DATE) FROM tbl_trans_log
                    WHERE tran_type = 'B' AND build_at = @Loc AND time_stamp >= @Since ORDER BY time_stamp", res,
                   "@Loc", If(loc, ""), "@Since", Today.AddDays(If(Today.DayOfWeek = DayOfWeek.Monday, -3, -1)))
        Return res
    End Function

    ''' <summary>
    ''' Assembly lines of one configuration, with a status column worked out by the same rule as
    ''' dbShipReview. Qty 2 with qty_done 0 gives 'Open'.
    ''' </summary>
    Public Function dbGetSubAssemblies(ByVal serial As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT serial, item_code, tran_type, build_at, ship_at, nsid, ns_name, time_stamp, qty, item_type, qty_done,
                           location, bin, user_name,
                           CASE WHEN qty_done >= qty THEN 'Built' WHEN qty_done > 0 THEN 'In Progress' ELSE 'Open' END
                    FROM tbl_trans_log WHERE serial = @Serial AND tran_type = 'A' ORDER BY item_code", res, "@Serial", CLng(serial))
        Return res
    End Function

    ''' <summary>
    ''' WIP parts with their stock flags (kept in altUom): part, description, UOM, flags.
    ''' </summary>
    Public Function dbStockWipItems() As String(,)
        ' WIP parts in item order: part, description, UOM and the stock flags from altUom.
        Dim res(-1, -1) As String
        ReadParams("SELECT itemid, description, uom, altUom FROM tbl_heavy_parts WHERE wip = 1 ORDER BY itemid", res)
        Return res
    End Function

    ''' <summary>
    ''' Returns Nothing when the part does not exist and "" when it exists with a NULL altUom.
    ''' checkDB_IfFabbed treats both as no flags.
    ''' </summary>
    Public Function dbGetStockFlag(ByVal part As String) As String
        Dim res As String() = {}
        ReadParams_C("SELECT altUom FROM tbl_heavy_parts WHERE itemid = @Part", res, "@Part", If(part, ""))
        If res.Length = 0 Then Return Nothing
        Return If(res(0), "")
    End Function

    ''' <summary>
    ''' True when a stock door part is fabbed ("F") at the branch; its flags hold one character a
    ''' plant: 01, 07, 06.
    ''' </summary>
    Public Function checkDB_IfFabbed(ByVal part As String, ByVal branch As String) As Boolean
        ' A Nothing or blank part returns False before any query runs.
        If If(part, "") = "" Then Return False
        ' The plant's position in {"01", "07", "06"} selects the flag character. Branch "07" gives
        ' position 1, and a branch not in the list gives -1.
        Dim pos As Integer = Array.IndexOf({"01", "07", "06"}, _Left(branch, 2))
        Dim flag As String = If(dbGetStockFlag(part), "")
        ' For branch "07" and flags "SFS", flag(1) is "F" and the result is True. Flags shorter
        ' than the position, or an unknown branch, give False without indexing.
        Return pos >= 0 AndAlso flag.Length > pos AndAlso flag(pos) = "F"c
    End Function

    ' Flag and bucket changes are logged with their code (110 stock flags, 250/270 buckets).
    Public Function dbStockFlagChanges(ByVal code As String) As String(,)
        ' code goes through CInt before ReadParams is entered, so a non-numeric code throws to the
        ' caller. Entries come newest first.
        Dim res(-1, -1) As String
        ReadParams("SELECT time_stamp, item_code, event, user_name FROM tbl_scan_log WHERE serial = @Code ORDER BY time_stamp DESC",
                   res, "@Code", CInt(code))
        Return res
    End Function

#End Region

#Region " Buckets "

    ''' <summary>
    ''' "__B" is a LIKE pattern: each underscore matches one character, so it matches
    ''' three-character locations ending in B, such as "01B".
    ''' </summary>
    Public Function dbBucketValueBuilds(ByVal eta As String) As String(,)
        Return BucketValuesLike(eta, "__B")
    End Function

    ''' <summary>
    ''' "__P" matches three-character locations ending in P, such as "06P".
    ''' </summary>
    Public Function dbBucketValuePieces(ByVal eta As String) As String(,)
        Return BucketValuesLike(eta, "__P")
    End Function

    ''' <summary>
    ''' "C__" matches three-character locations starting with C, such as "C11". A longer name such
    ''' as "C11T" does not match.
    ''' </summary>
    Public Function dbBucketValueTempering(ByVal eta As String) As String(,)
        Return BucketValuesLike(eta, "C__")
    End Function

    ''' <summary>
    ''' Rows from the ETA day forward whose location fits the pattern, sorted by day and then
    ''' location.
    ''' </summary>
    Private Function BucketValuesLike(ByVal eta As String, ByVal pattern As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT * FROM tbl_Bucket_Value WHERE CAST([eta] as Date) >= @Eta AND location LIKE @Loc
                    ORDER BY CAST([eta] as Date), location", res, "@Eta", CDate(eta).Date, "@Loc", pattern)
        Return res
    End Function

    ''' <summary>
    ''' The day's heavy (H) and thin (T) tempering buckets of one plant group ("11" or "16").
    ''' </summary>
    Public Function dbBucket_HT_Values(ByVal eta As String, ByVal loc As String) As String(,)
        ' For loc "11", the two locations are "C11T" and "C11H". Only rows on that exact day are
        ' returned.
        Dim res(-1, -1) As String
        ReadParams("SELECT * FROM tbl_Bucket_Value WHERE CAST([eta] as Date) = @Eta AND location IN (@T, @H) ORDER BY location", res,
                   "@Eta", CDate(eta).Date, "@T", String.Format("C{0}T", loc), "@H", String.Format("C{0}H", loc))
        Return res
    End Function

    ''' <summary>
    ''' The date is passed as a parameter, so no text date format is involved. PIVOT makes one
    ''' column for each listed location, and values at locations not in the list are left out.
    ''' </summary>
    Function dbBucketReportBuild(ByVal start As String) As String(,)
        Dim tmp(,) As String = New String(1, -1) {}
        ReadParams("Select * From 
                        (Select [eta] as 'ETA',[location],[value] FROM tbl_Bucket_value 
                        WHERE substring([location],3,1) = 'B'  AND CONVERT(DATETIME, eta) >= @St ) t
                        PIVOT(
                        sum([value])
                        for [location] in ([01B],[06B],[07B])
                        ) as pivot_table ", tmp, "@St", CDate(start).Date)
        Return tmp
    End Function

    ''' <summary>
    ''' Same layout as dbBucketReportBuild for the piece buckets 01P, 06P and 07P.
    ''' </summary>
    Function dbBucketReportPieces(ByVal start As String) As String(,)
        Dim tmp(,) As String = New String(1, -1) {}
        ReadParams("Select * From 
                        (Select [eta] as 'ETA',[location],[value] FROM tbl_Bucket_value 
                        WHERE substring([location],3,1) = 'P'  AND CONVERT(DATETIME, eta) >= @St ) t
                        PIVOT(
                        sum([value])
                        for [location] in ([01P],[06P],[07P])
                        ) as pivot_table ", tmp, "@St", CDate(start).Date)
        Return tmp
    End Function

    ''' <summary>
    ''' Only the exact locations C11 and C16 are read, so the T and H buckets that
    ''' dbBucket_HT_Values reads are not part of this report.
    ''' </summary>
    Function dbBucketReportTempering(ByVal start As String) As String(,)
        Dim tmp(,) As String = New String(1, -1) {}
        ReadParams("Select * From 
                        (Select [eta] as 'TD',[location],[value] FROM tbl_Bucket_value 
                        WHERE (location = 'C11' OR location = 'C16') AND CONVERT(DATETIME, eta) >= @St ) t
                        PIVOT(
                        sum([value])
                        for [location] in ([C11],[C16])
                        ) as pivot_table ", tmp, "@St", CDate(start).Date)
        Return tmp
    End Function

#End Region

#Region " BELRATO Statistics "

    ''' <summary>
    ''' Per hour and operator for one event: thin (36/14), 3/8 and 1/2 counts, total count, square
    ''' feet and the operator.
    ''' </summary>
    Public Function belratoHourlyOperatorStatistics(ByVal loc As String, ByVal evnt As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        ' A blank location returns the empty array without querying.
        Dim res(-1, -1) As String
        If loc = "" Then Return res
        ' The glass code's first two characters choose the column. A piece with any other prefix
        ' counts only in Count(BELRATO_id). Racks starting with QD are excluded.
        ReadParams("SELECT datepart(hour, time_stamp),
                           Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14', 1, 0)),
                           Sum(IIf(Left([glass],2)='38', 1, 0)),
                           Sum(IIf(Left([glass],2)='12', 1, 0)), Count(BELRATO_id), sum(sqft), user_name
                    FROM tbl_Scan_log INNER JOIN tbl_BELRATO ON belrato_id = tbl_BELRATO.id
                    WHERE at = @Loc AND time_stamp > @D1 AND time_stamp < @D2 AND belrato_rack Not Like 'QD%' AND belrato_event = @Event
                    GROUP BY datepart(hour, time_stamp), user_name
                    ORDER BY datepart(hour, time_stamp), user_name", res,
                   "@Loc", loc, "@D1", CDate(dt1), "@D2", CDate(dt2).Date.AddDays(1), "@Event", If(evnt, ""))
        Return res
    End Function

    ''' <summary>
    ''' One operator's work by event: operator, event, pieces, square feet and weight.
    ''' </summary>
    Public Function belratoLoadOperatorActivity_1(ByVal loc As String, ByVal evnt As String, ByVal user As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        ' Grouping by operator first and then event.
        Return OperatorActivity("user_name, belrato_event", loc, evnt, user, dt1, dt2)
    End Function

    ''' <summary>
    ''' One event's work by operator: event, operator, pieces, square feet and weight.
    ''' </summary>
    Public Function belratoLoadOperatorActivity_2(ByVal loc As String, ByVal evnt As String, ByVal user As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        ' Same query as belratoLoadOperatorActivity_1 with the grouping order reversed, so rows
        ' are sorted by event and then operator.
        Return OperatorActivity("belrato_event, user_name", loc, evnt, user, dt1, dt2)
    End Function

    ''' <summary>
    ''' groupCols is placed into the SQL as text. Both callers pass fixed column lists, and no user
    ''' input reaches it.
    ''' </summary>
    Private Function OperatorActivity(ByVal groupCols As String, ByVal loc As String, ByVal evnt As String, ByVal user As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        Dim res(-1, -1) As String
        If loc = "" Then Return res
        Dim args As New List(Of Object) From {"@Loc", loc, "@D1", CDate(dt1), "@D2", CDate(dt2).Date.AddDays(1)}
        ' The INNER JOIN on tbl_BELRATO_Activity counts only scans whose event is listed there.
        Dim sql As String = "SELECT " & groupCols & ", Count(BELRATO_id), sum(sqft), sum(weight)
                    FROM tbl_BELRATO_Activity INNER JOIN (tbl_Scan_log INNER JOIN tbl_BELRATO ON belrato_id = tbl_BELRATO.id) ON Activity = belrato_event
                    WHERE at = @Loc AND time_stamp > @D1 AND time_stamp < @D2 AND belrato_rack Not Like 'QD%' "
        ' "All" skips the filter, but a blank event or user is not "All" and filters on "".
        If evnt <> "All" Then sql &= "AND belrato_event = @Event " : args.AddRange({"@Event", If(evnt, "")})
        If user <> "All" Then sql &= "AND user_name = @User " : args.AddRange({"@User", If(user, "")})
        ReadParams(sql & "GROUP BY " & groupCols & " ORDER BY " & groupCols, res, args.ToArray)
        Return res
    End Function

#End Region

#Region " Help and Videos "

    ' Help rows: id, type (folder, Information or Video), file name, title, description, keywords,
    ' category. A video keeps its watch order in keywords.
    Public Function dbAllHelpDocs() As String(,)
        ' Every help row, sorted by title, in the column order given above.
        Dim res(-1, -1) As String
        ReadParams("SELECT id, type, filename, title, description, keywords, category FROM tbl_help ORDER BY title", res)
        Return res
    End Function

    ''' <summary>
    ''' Returns the first row whose title matches exactly, or the empty array when none does, since
    ''' ReadParams_R swallows errors.
    ''' </summary>
    Public Function dbgetHelpFile(ByVal title As String) As String()
        Dim res As String() = {}
        ReadParams_R("SELECT id, type, filename, title, description, keywords, category FROM tbl_help WHERE title = @Title", res, "@Title", If(title, ""))
        Return res
    End Function

    Public Function dbHelpSearch(ByVal search As String, ByVal fileType As String, ByVal category As String, ByVal product As String) As String(,)
        Dim res(-1, -1) As String
        ' The search text is trimmed and matched anywhere in title, description, keywords or file
        ' name.
        Dim args As New List(Of Object) From {"@Text", "%" & If(search, "").Trim & "%"}
        Dim sql As String = "SELECT id, type, filename, title, description, keywords, category FROM tbl_help
                             WHERE (title LIKE @Text OR description LIKE @Text OR keywords LIKE @Text OR filename LIKE @Text) "
        If fileType <> "" And fileType <> "All" Then sql &= "AND type = @Type " : args.AddRange({"@Type", fileType})
        ' Category uses a leading % only, so it matches categories that end with the given text.
        ' Product is searched anywhere in keywords.
        If category <> "" And category <> "All" Then sql &= "AND category LIKE @Cat " : args.AddRange({"@Cat", "%" & category})
        If product <> "" And product <> "All" Then sql &= "AND keywords LIKE @Prod " : args.AddRange({"@Prod", "%" & product & "%"})
        ReadParams(sql & "ORDER BY title", res, args.ToArray)
        Return res
    End Function

    ''' <summary>
    ''' Every text field goes through If(x, ""), so Nothing is stored as "" rather than NULL.
    ''' createdBy is MyUser(3).
    ''' </summary>
    Public Sub dbAddHelp(ByVal helpType As String, ByVal fileName As String, ByVal title As String, ByVal desc As String, ByVal keywords As String, ByVal category As String)
        ExecParams("INSERT INTO tbl_help (type, filename, title, description, keywords, category, createdBy)
                    VALUES (@Type, @File, @Title, @Desc, @Keys, @Cat, @User)",
                   "@Type", If(helpType, ""), "@File", If(fileName, ""), "@Title", If(title, ""), "@Desc", If(desc, ""),
                   "@Keys", If(keywords, ""), "@Cat", If(category, ""), "@User", MyUser(3))
    End Sub

    ''' <summary>
    ''' Overwrites every editable field of the row. createdBy is not part of the SET list.
    ''' </summary>
    Public Sub dbUpdateHelp(ByVal id As String, ByVal helpType As String, ByVal fileName As String, ByVal title As String, ByVal desc As String, ByVal keywords As String, ByVal category As String)
        ExecParams("UPDATE tbl_help SET type = @Type, filename = @File, title = @Title, description = @Desc, keywords = @Keys, category = @Cat
                    WHERE id = @ID",
                   "@Type", If(helpType, ""), "@File", If(fileName, ""), "@Title", If(title, ""), "@Desc", If(desc, ""),
                   "@Keys", If(keywords, ""), "@Cat", If(category, ""), "@ID", CInt(id))
    End Sub

    ''' <summary>
    ''' id must convert with CInt. A missing id deletes nothing.
    ''' </summary>
    Public Sub dbDeleteHelpLink(ByVal id As String)
        ExecParams("DELETE FROM tbl_help WHERE id = @ID", "@ID", CInt(id))
    End Sub

    ''' <summary>
    ''' Videos: title, file name, description, watch order and category (frmHelpSearch.vidCol), by
    ''' category and watch order. A video's keywords hold "category index,watch order".
    ''' </summary>
    Public Function dbVideos(ByVal category As String) As String(,)
        ' Category, when given, matches on the end of the category text, as in dbHelpSearch.
        Dim res(-1, -1) As String
        Dim sql As String = "SELECT title, filename, description, keywords, category FROM tbl_help WHERE type = 'Video' "
        If category <> "" And category <> "All" Then
            ReadParams(sql & "AND category LIKE @Cat", res, "@Cat", "%" & category)
        Else
            ReadParams(sql, res)
        End If
        ' Column 3 holds keywords and column 4 holds category, so the rows are sorted by category
        ' and then watch order.
        Return SortVideos(res, 3, 4)
    End Function

    Public Function dbVideoKeywords(ByVal category As String) As String(,)
        Dim res(-1, -1) As String
        ReadParams("SELECT keywords, title FROM tbl_help WHERE type = 'Video' AND category LIKE @Cat", res,
                   "@Cat", "%" & If(category, ""))
        ' orderCol 0 is keywords. catCol -1 turns off the category sort, so rows are sorted by
        ' watch order only.
        Return SortVideos(res, 0, -1)
    End Function

    ' Replaces the keywords column by the watch order it holds and sorts by category, then order.
    Private Function SortVideos(ByVal rows(,) As String, ByVal orderCol As Integer, ByVal catCol As Integer) As String(,)
        ' rows is passed by value, but an array is a reference, so the keyword cells are rewritten
        ' in the caller's array as well. An empty result gives n = 0 and returns an empty array.
        Dim n As Integer = rows.GetLength(0), m As Integer = rows.GetLength(1)
        Dim idx As New List(Of Integer)
        For r As Integer = 0 To n - 1
            ' Only the part after the last comma is kept. "2,5" gives "5", a value with no comma
            ' is kept whole, and a NULL becomes "".
            Dim parts() As String = Split(If(rows(r, orderCol), ""), ",")
            rows(r, orderCol) = parts(parts.Length - 1).Trim
            idx.Add(r)
        Next
        ' Category is sorted as text and watch order through dbl. OrderBy and ThenBy are stable,
        ' so rows that tie keep their query order.
        Dim sorted = idx.OrderBy(Function(r) If(catCol < 0, "", rows(r, catCol))).ThenBy(Function(r) dbl(rows(r, orderCol))).ToList
        ' The sorted row indexes are copied into a new array of the same width, so every column
        ' moves with its row.
        Dim res(n - 1, m - 1) As String
        For r As Integer = 0 To n - 1
            For c As Integer = 0 To m - 1
                res(r, c) = rows(sorted(r), c)
            Next
        Next
        Return res
    End Function

    ' Video views are logged with code 600: "Category | Title - n% Watched", or "Category | Title"
    ' when opened outside the program.
    Private Function VideoLogWhere(ByVal start As String, ByVal [end] As String, ByVal category As String, ByVal args As List(Of Object)) As String
        ' Date filtering is applied only when both start and end are given. The end bound is the
        ' day after end, so the whole end day is included.
        Dim sql As String = "WHERE serial = 600 "
        If start <> "" And [end] <> "" Then
            sql &= "AND time_stamp >= @Start AND time_stamp < @End "
            args.AddRange({"@Start", CDate(start).Date, "@End", CDate([end]).Date.AddDays(1)})
        End If
        ' "Category |%" requires the category text followed by " |", so "Shower" does not match
        ' entries of "Shower Doors".
        If category <> "" And category <> "All" Then sql &= "AND event LIKE @Cat " : args.AddRange({"@Cat", category & " |%"})
        Return sql
    End Function

    ''' <summary>
    ''' The shared WHERE fills args first, and the same list is then passed to ReadParams, so the
    ''' parameters match the clauses that were built.
    ''' </summary>
    Public Function dbWatchDataReport(ByVal start As String, ByVal [end] As String, ByVal category As String) As String(,)
        Dim res(-1, -1) As String
        Dim args As New List(Of Object)
        ReadParams("SELECT time_stamp, user_name, event FROM tbl_scan_log " & VideoLogWhere(start, [end], category, args) & "ORDER BY time_stamp",
                   res, args.ToArray)
        Return res
    End Function

    ''' <summary>
    ''' Ordering by event puts identical entries next to each other.
    ''' </summary>
    Public Function dbVideoWatchCount(ByVal start As String, ByVal [end] As String, ByVal category As String) As String()
        Dim res As String() = {}
        Dim args As New List(Of Object)
        ReadParams_C("SELECT event FROM tbl_scan_log " & VideoLogWhere(start, [end], category, args) & "ORDER BY event", res, args.ToArray)
        Return res
    End Function

    ''' <summary>
    ''' The signed-in user's logged views of one video.
    ''' </summary>
    Public Function dbWatchedVideo(ByVal category As String, ByVal title As String) As String()
        ' "Category | Title%" matches both logged forms, with and without the watched percentage,
        ' and also any title that starts with the given title.
        Dim res As String() = {}
        ReadParams_C("SELECT event FROM tbl_scan_log WHERE serial = 600 AND user_name = @User AND event LIKE @Video ORDER BY time_stamp",
                     res, "@User", MyUser(3), "@Video", String.Format("{0} | {1}%", category, title))
        Return res
    End Function

#End Region

End Module
