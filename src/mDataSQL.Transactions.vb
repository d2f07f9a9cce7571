' Builds and runs the SQL behind BELRATO activity reports, the transaction log, the scan log, the
' error log and project lookups, and produces one unit's glass label. Most reads are composed with
' String.Format: text goes through SqlTextValue, numbers through SqlNumberValue, and the query is
' handed to ReadQuery (a grid or a single string) or ReadQuery_R (one row). Inserts and the capped
' quantity update instead use parameterized SqlCommand objects on a fresh connection built from
' sCon. logTransaction and dbUpdateTransaction retry their private workers up to three times and
' record each failure through dbLogError. The item_type that logTransaction_ stores through
' itmTypCode is what the setup, door and master lookups later filter on.
Partial Module mDataSQL


#Region " BELRATO Reporting "

    ''' <summary>
    ''' Returns the distinct user names that scanned BELRATO items at loc inside the date window,
    ''' each paired with an empty second column so the grid is two columns wide. An empty loc
    ''' returns Nothing rather than an empty grid, so callers must test for Nothing.
    ''' </summary>
    Public Function belratoLoadDistinctActivityUsers(ByVal loc As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        If loc = "" Then Return Nothing
        Dim nsXRefCodes(-1, -1) As String
        ' The window is exclusive at both ends: after midnight of dt1 and before midnight of the
        ' day after dt2. Moving dt2 forward one day keeps every scan made during the dt2 day,
        ' while a scan stamped exactly at midnight of dt1 is dropped. Racks starting with QD are
        ' excluded, as in every report in this region.
        Dim qry As String = String.Format("SELECT distinct user_name, ''
                     FROM tbl_Scan_log INNER JOIN tbl_BELRATO ON belrato_id = tbl_BELRATO.id
                     WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' 
                           AND belrato_rack Not Like 'QD%' 
                    ORDER BY user_name ", SqlTextValue(loc), CDate(dt1), CDate(dt2).AddDays(1))
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function


    ''' <summary>
    ''' Returns one row per scanned event with the event name followed by four blocks of four
    ''' columns: piece count, sqft, edge value and weight. Each block holds the sums for glass codes
    ''' starting with '36' or '14', then '38', then '12', then the total over all rows. Rows whose
    ''' glass prefix matches none of these appear only in the total, so a total can exceed the sum
    ''' of its three parts.
    ''' </summary>
    Public Function belratoLoadActivityEventSummary(ByVal loc As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        If loc = "" Then Return Nothing
        Dim nsXRefCodes(-1, -1) As String
        ' The edge value of a row is its Polish column when the event is 'Polish', its Miter
        ' column when the event is 'Miter', and 0 for any other event. Other events therefore
        ' always show zero in the third block.
        Dim qry As String = String.Format("SELECT belrato_event, Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14', 1, 0)), 
                                       Sum(IIf(Left([glass],2)='38', 1, 0)), 
                                       Sum(IIf(Left([glass],2)='12', 1, 0)), Count(BELRATO_id),

                                       Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14',sqft, 0)), 
                                       Sum(IIf(Left([glass],2)='38', sqft, 0)), 
                                       Sum(IIf(Left([glass],2)='12', sqft, 0)), sum(sqft),

                                       Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14', IIf(belrato_event='Polish', Polish, IIf(belrato_event='Miter', Miter, 0)), 0)), 
                                       Sum(IIf(Left([glass],2)='38', IIf(belrato_event='Polish', Polish,  IIf(belrato_event='Miter', Miter, 0)), 0)), 
                                       Sum(IIf(Left([glass],2)='12', IIf(belrato_event='Polish', Polish,  IIf(belrato_event='Miter', Miter, 0)), 0)), 
                                       Sum(IIf(belrato_event='Polish', Polish,  IIf(belrato_event='Miter', Miter, 0))),

                                       Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14', weight, 0)), 
                                       Sum(IIf(Left([glass],2)='38', weight, 0)), 
                                       Sum(IIf(Left([glass],2)='12', weight, 0)), sum(weight)

                    FROM tbl_BELRATO_Activity INNER JOIN (tbl_Scan_log INNER JOIN tbl_BELRATO ON belrato_id = tbl_BELRATO.id) ON Activity = belrato_event
                    WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' 
                           AND belrato_rack Not Like 'QD%' ", SqlTextValue(loc), CDate(dt1), CDate(dt2).AddDays(1))
        ' Grouping also by tbl_BELRATO_Activity.id lets the ORDER BY use that id, so events come
        ' back in the activity table's id order rather than alphabetically. The inner join on
        ' Activity = belrato_event drops scans whose event has no row in tbl_BELRATO_Activity.
        qry += "    GROUP BY belrato_event, tbl_BELRATO_Activity.id "
        qry += "    ORDER BY tbl_BELRATO_Activity.id "
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

    ''' <summary>
    ''' Uses the same sixteen summary columns as belratoLoadActivityEventSummary, but the first
    ''' column is the rack. A row with an empty rack is labelled with its event name instead.
    ''' Passing "All" for evnt or user skips that filter.
    ''' </summary>
    Public Function belratoLoadActivityRackSummary(ByVal loc As String, ByVal evnt As String, ByVal user As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        If loc = "" Then Return Nothing
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = String.Format("SELECT IIf(belrato_Rack <> '', belrato_Rack, belrato_Event),  
                                       Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14', 1, 0)), 
                                       Sum(IIf(Left([glass],2)='38', 1, 0)), 
                                       Sum(IIf(Left([glass],2)='12', 1, 0)), Count(BELRATO_id),

                                       Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14',sqft, 0)), 
                                       Sum(IIf(Left([glass],2)='38', sqft, 0)), 
                                       Sum(IIf(Left([glass],2)='12', sqft, 0)), sum(sqft),

                                       Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14', IIf(belrato_event='Polish', Polish, IIf(belrato_event='Miter', Miter, 0)), 0)), 
                                       Sum(IIf(Left([glass],2)='38', IIf(belrato_event='Polish', Polish,  IIf(belrato_event='Miter', Miter, 0)), 0)), 
                                       Sum(IIf(Left([glass],2)='12', IIf(belrato_event='Polish', Polish,  IIf(belrato_event='Miter', Miter, 0)), 0)), 
                                       Sum(IIf(belrato_event='Polish', Polish,  IIf(belrato_event='Miter', Miter, 0))),

                                       Sum(IIf(Left([glass],2)='36' Or Left([glass],2)='14', weight, 0)), 
                                       Sum(IIf(Left([glass],2)='38', weight, 0)), 
                                       Sum(IIf(Left([glass],2)='12', weight, 0)), sum(weight)

                    FROM tbl_BELRATO_Activity INNER JOIN (tbl_Scan_log INNER JOIN tbl_BELRATO ON belrato_id = tbl_BELRATO.id) ON Activity = belrato_event
                    WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' 
                           AND belrato_rack Not Like 'QD%' ", SqlTextValue(loc), CDate(dt1), CDate(dt2).AddDays(1))
        ' These filters are appended after the base WHERE and before GROUP BY. The trailing space
        ' in each fragment keeps it from running into the next clause.
        If evnt <> "All" Then qry &= String.Format("AND belrato_event = '{0}' ", SqlTextValue(evnt))
        If user <> "All" Then qry &= String.Format("AND user_name = '{0}' ", SqlTextValue(user))
        ' Grouping by both rack and event means one rack scanned under two events gives two rows.
        ' Rows with empty racks are split per event, which matches the label chosen in the SELECT.
        qry += "    GROUP BY belrato_Rack, belrato_Event, tbl_BELRATO_Activity.id "
        qry += "    ORDER BY tbl_BELRATO_Activity.id"
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function
    ''' <summary>
    ''' Returns hour of day (0 to 23), piece count, sqft, edge value and weight, for one event only.
    ''' Hours with no scans produce no row. Unlike user, evnt has no "All" case, so it is always
    ''' compared literally against belrato_event.
    ''' </summary>
    Public Function belratoLoadActivityHourlySummary(ByVal loc As String, ByVal evnt As String, ByVal user As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        If loc = "" Then Return Nothing
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = String.Format("SELECT datepart(hour, time_stamp), Count(BELRATO_id),
                                       sum(sqft),
                                       sum(IIf(belrato_event='Polish', Polish,  IIf(belrato_event='Miter', Miter, 0))),
                                       sum(weight)

                    FROM tbl_Scan_log INNER JOIN tbl_BELRATO ON belrato_id = tbl_BELRATO.id
                    WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' 
                           AND belrato_rack Not Like 'QD%'  
                           AND belrato_event = '{3}' ", SqlTextValue(loc), CDate(dt1), CDate(dt2).AddDays(1), SqlTextValue(evnt))
        If user <> "All" Then qry &= String.Format("AND user_name = '{0}' ", SqlTextValue(user))
        qry += "    GROUP BY datepart(hour, time_stamp) "
        qry += "    ORDER BY datepart(hour, time_stamp) "
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

#End Region


    ''' <summary>
    ''' Loads the unit's config row, its customer row (keyed by config(4)), its BOM and its image,
    ''' then picks label fields from config by fixed index. All of these are passed to
    ''' mPdfCreate.CreateUnitGlassLabels_M, and whatever string that returns is handed back to the
    ''' caller.
    ''' </summary>
    Public Function createFinalLabel(ByVal serial As String, ByVal idx As String) As String
        Dim config() As String = dbConfig(serial)
        Dim customer() As String = dbCustomer(config(4))
        Dim bom As qeBOM = loadBOM(serial)
        Dim b As System.Drawing.Bitmap = LoadImage(serial)
        Dim unt As String = config(0)
        Dim comnt As String = config(14)
        ' IIf evaluates both branches, so CDate_ on config(19) runs even when the "not ordered"
        ' text is chosen. Note that the emptiness test is on config(15), while the date shown
        ' comes from config(19).
        Dim due As String = CStr(IIf(config(15) = "", "not ordered", CDate_(config(19), "M/d/yy")))
        Dim cabinPrime As String = config(20)
        Dim security As String = config(1) & " Custom Ordering : "
        Dim uPrice As String = CStr(dbl(config(35)))
        Dim buyer As String = config(38)
        Dim cust As String = "(" & config(4) & ") " & config(30)
        Dim custCode As String = customer(15)
        Dim ship As String = config(5)
        Dim Shape As String = config(6)
        Dim wWireLvl As String = config(11) & " / " & config(12)
        Dim Opng As String = config(53)
        Dim url As String = ""
        url = mPdfCreate.CreateUnitGlassLabels_M(unt, idx, comnt, cust, ship, Shape, due, cabinPrime, wWireLvl, b, bom, security, custCode)
        ' The bitmap is disposed only after the label call has finished with it. LoadImage may
        ' return Nothing, so the disposal is guarded.
        If b IsNot Nothing Then b.Dispose()
        Return url
    End Function


    ''' <summary>
    ''' Inserts one third-party part line as a parameterized command, so no quoting is needed.
    ''' Comments are cut to 100 characters before they are stored.
    ''' </summary>
    Public Sub db3rdPartyInsert(ByVal serialNumber As Integer, ByVal lineNumber As Integer, ByVal vendor As String,
                                ByVal vPO As String, ByVal tid As String, ByVal loc As String, ByVal cust As Integer,
                                ByVal part As String, ByVal qty As Single, ByVal cost As Single, ByVal list As Single,
                                ByVal custPrc As Single, ByVal entered As String, ByVal needed As String,
                                ByVal comments As String)
        dbSession()
        Using conn As New SqlClient.SqlConnection(sCon)
            conn.Open()
            ' AddWithValue infers SQL types from the .NET values: Single arguments become real,
            ' and the date arguments entered and needed are sent as text.
            Using comm As New SqlClient.SqlCommand("INSERT INTO tbl_third_party (SerialNumber, LineNumber, Vendor, VendorPO, TrackingID, Location, CustomerNumber, PartNumber, Quantity, PartCost, ListPrice, CustomerCost, DateEntered, DateNeeded, Comments ) Values (@Serial, @Line, @Vend, @VPO, @TID, @Loc, @Cust, @Part, @Qty, @Cost, @List, @CustPrc, @Entr, @Need, @Comment )", conn)
                comm.Parameters.AddWithValue("@Serial", serialNumber)
                comm.Parameters.AddWithValue("@Line", lineNumber)
                comm.Parameters.AddWithValue("@Vend", vendor)
                comm.Parameters.AddWithValue("@VPO", vPO)
                comm.Parameters.AddWithValue("@TID", tid)
                comm.Parameters.AddWithValue("@Loc", loc)
                comm.Parameters.AddWithValue("@Cust", cust)
                comm.Parameters.AddWithValue("@Part", part)
                comm.Parameters.AddWithValue("@Qty", qty)
                comm.Parameters.AddWithValue("@Cost", cost)
                comm.Parameters.AddWithValue("@List", list)
                comm.Parameters.AddWithValue("@CustPrc", custPrc)
                comm.Parameters.AddWithValue("@Entr", entered)
                comm.Parameters.AddWithValue("@Need", needed)
                comm.Parameters.AddWithValue("@Comment", _Left(comments, 100))
                comm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns every column of every cross-reference row, sorted by item.
    ''' </summary>
    Public Function dbCrossRef() As String(,)
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = "Select * FROM tbl_crossRef ORDER BY item"
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

    ''' <summary>
    ''' The message is truncated to 250 characters and stamped with MyUser(3). There is no retry
    ''' here, so an exception thrown inside a retry loop's Catch escapes that loop.
    ''' </summary>
    Public Sub dbLogError(ByVal serial As String, ByVal nsCode As String, ByVal nsMsg As String)
        nsMsg = CStr(_Left(nsMsg, 250))
        Using conn As New SqlClient.SqlConnection(sCon)
            conn.Open()
            Using comm As New SqlClient.SqlCommand("INSERT INTO tbl_err_log (serial, errCode, errMessage, user_name) Values (@Serial, @Code, @Msg, @user )", conn)
                comm.Parameters.AddWithValue("@Serial", serial)
                comm.Parameters.AddWithValue("@Code", nsCode)
                comm.Parameters.AddWithValue("@Msg", nsMsg)
                comm.Parameters.AddWithValue("@user", MyUser(3))
                comm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reads one transfer ('T') row, selecting all columns, for the item built at the given
    ''' location. Fields come back by column position in tbl_trans_log.
    ''' </summary>
    Public Function dbGetTransfer(ByVal AssyName As String, ByVal from As String) As String()
        Dim TO_Codes(-1) As String

        Dim qry As String = String.Format("Select * FROM tbl_trans_log 
                        WHERE item_code ='{0}' AND tran_type = 'T' AND build_at = '{1}' ", SqlTextValue(AssyName), SqlTextValue(from))
        ReadQuery_R(qry, TO_Codes)
        Return TO_Codes
    End Function


    ''' <summary>
    ''' Same as dbGetTransfer, but reads from view_translog and applies no location filter.
    ''' </summary>
    Public Function dbGetTransferOrderOut(ByVal AssyName As String) As String()
        Dim TO_Codes(-1) As String

        Dim qry As String = String.Format("Select * FROM view_translog
                        WHERE item_code ='{0}' AND tran_type = 'T' ", SqlTextValue(AssyName))
        ReadQuery_R(qry, TO_Codes)
        Return TO_Codes
    End Function

    ''' <summary>
    ''' Returns the ns_name of the transfer row for this item that ships at the given location.
    ''' </summary>
    Public Function dbGetTransferOrder(ByVal code As String, ByVal at As String) As String
        Dim nsid As String = ""
        Dim qry As String = String.Format("Select ns_name FROM tbl_trans_log
                        WHERE item_code = '{0}' AND ship_at = '{1}' AND tran_type = 'T' ", SqlTextValue(code), SqlTextValue(at))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Returns the ns_name of the item's 'W' row. The missing space before AND is harmless because
    ''' the quote ends the literal.
    ''' </summary>
    Public Function dbGetWorkOrder(ByVal code As String) As String
        Dim nsid As String = ""
        Dim qry As String = String.Format("Select ns_name FROM tbl_trans_log
                        WHERE item_code = '{0}'AND tran_type = 'W' ", SqlTextValue(code))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Filters on item_type 'S', which logTransaction_ stores through itmTypCode when isSetup
    ''' matches the item. A serial that is not numeric becomes NULL in the query, and serial = NULL
    ''' matches no row under standard null comparison.
    ''' </summary>
    Public Function dbGetSetupWorkOrder(ByVal serial As String) As String()
        Dim nsid() As String = {}
        Dim qry As String = String.Format("Select * FROM tbl_trans_log
                        WHERE serial = {0} AND tran_type = 'W' AND item_type = 'S' ", SqlNumberValue(serial))
        ReadQuery_R(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' serial is taken As Object and goes straight through SqlNumberValue. item_type 'M' is the
    ''' code itmTypCode gives master items.
    ''' </summary>
    Public Function dbGetMasterAssembly(ByVal serial As Object) As String()
        Dim nsid() As String = {}
        Dim qry As String = String.Format("Select * FROM view_translog
                        WHERE serial = {0} AND tran_type = 'A' AND item_type = 'M' ", SqlNumberValue(serial))
        ReadQuery_R(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' item_type 'D' is the code itmTypCode gives to door assemblies and Pacific doors.
    ''' </summary>
    Public Function dbGetDoorWorkOrder(ByVal serial As String) As String()
        Dim nsid() As String = {}
        Dim qry As String = String.Format("Select * FROM tbl_trans_log
                        WHERE serial = {0} AND tran_type = 'W' AND item_type = 'D' ", SqlNumberValue(serial))
        ReadQuery_R(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Returns the ns_name of the item's 'S' row, while dbGetSalesOrderNSID returns the nsid of the
    ''' same row.
    ''' </summary>
    Public Function dbGetSalesOrder(ByVal code As String) As String
        Dim nsid As String = ""
        Dim qry As String = String.Format("Select ns_name FROM tbl_trans_log
                        WHERE item_code = '{0}'AND tran_type = 'S' ", SqlTextValue(code))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    Public Function dbGetSalesOrderNSID(ByVal code As String) As String
        Dim nsid As String = ""
        Dim qry As String = String.Format("Select nsid FROM tbl_trans_log
                        WHERE item_code = '{0}'AND tran_type = 'S' ", SqlTextValue(code))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Returns the ns_name of the item's 'P' tran_type row.
    ''' </summary>
    Public Function dbGetPurchaseOrder(ByVal code As String) As String
        Dim nsid As String = ""
        Dim qry As String = String.Format("Select ns_name FROM tbl_trans_log
                        WHERE item_code = '{0}'AND tran_type = 'P' ", SqlTextValue(code))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Returns the whole 'A' row for an item code as a single row.
    ''' </summary>
    Public Function dbGetAssemblyTransaction(ByVal code As String) As String()
        Dim transaction() As String = {}
        Dim qry As String = String.Format("Select * FROM tbl_trans_log
                        WHERE item_code ='{0}'AND tran_type = 'A' ", SqlTextValue(code))
        ReadQuery_R(qry, transaction)
        Return transaction
    End Function

    ''' <summary>
    ''' Returns every 'A' row for the serial as a grid, with the columns in table order.
    ''' </summary>
    Public Function dbGetAssemblyTransactions(ByVal serial As String) As String(,)
        Dim transaction(1, -1) As String
        Dim qry As String = String.Format("Select * FROM tbl_trans_log
                        WHERE serial = {0} AND tran_type = 'A' ", SqlNumberValue(serial))
        ReadQuery(qry, transaction)
        Return transaction
    End Function

    ''' <summary>
    ''' Returns 'W' and 'T' rows, excluding master items. The descending sort on tran_type puts all
    ''' 'W' rows before all 'T' rows.
    ''' </summary>
    Public Function dbGetAssemblyWOsAndTOs(ByVal serial As String) As String(,)
        Dim transaction(1, -1) As String
        Dim qry As String = String.Format("Select * FROM tbl_trans_log
                        WHERE serial = {0} AND (tran_type = 'W' or tran_type = 'T') 
                        AND item_type <> 'M' 
                        Order By tran_type DESC", SqlNumberValue(serial))
        ReadQuery(qry, transaction)
        Return transaction
    End Function

    Public Function dbGetAssemblyNSID(ByVal code As String) As String
        Dim nsid As String = ""
        Dim qry As String = String.Format("Select nsid FROM tbl_trans_log
                        WHERE item_code ='{0}'AND tran_type = 'A' ", SqlTextValue(code))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Returns every log row of the serial in time_stamp order.
    ''' </summary>
    Public Function dbTransactions(ByVal Serial As String) As String(,)
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = String.Format("Select * FROM tbl_trans_log
                        WHERE serial = {0} ORDER BY time_stamp", SqlNumberValue(Serial))
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

    ''' <summary>
    ''' Keeps rows of every item type except 'P', but keeps 'P' rows that are transfers. A row with
    ''' a NULL item_type fails both tests and is left out. itmTypCode stores "" rather than NULL, so
    ''' rows it writes pass the first test.
    ''' </summary>
    Public Function dbTransactionsForCancel(ByVal Serial As String) As String(,)
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = String.Format("Select * FROM tbl_trans_log
                        WHERE serial = {0} AND ((item_type <> 'P') 
                                                  OR (item_type = 'P' AND tran_type = 'T'))
                        ORDER BY time_stamp", SqlNumberValue(Serial))
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

    ''' <summary>
    ''' Returns only item code and tran_type for the serial's 'A' rows.
    ''' </summary>
    Public Function dbTransactionItems(ByVal Serial As String) As String(,)
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = String.Format("Select item_code, tran_type FROM tbl_trans_log
                        WHERE serial = {0} and tran_type = 'A' ", SqlNumberValue(Serial))
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

    ''' <summary>
    ''' Returns the serial's scan history in time order, with columns in the order the SELECT lists
    ''' them.
    ''' </summary>
    Public Function dbScans(ByVal Serial As String) As String(,)
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = String.Format("Select serial,item_code,time_stamp,event,user_name FROM tbl_scan_log
                        WHERE serial = {0} ORDER BY time_stamp ", SqlNumberValue(Serial))
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

    ''' <summary>
    ''' Returns each item code scanned for the serial once.
    ''' </summary>
    Public Function dbScanItems(ByVal Serial As String) As String(,)
        Dim nsXRefCodes(-1, -1) As String
        Dim qry As String = String.Format("Select distinct item_code, serial FROM tbl_scan_log
                        WHERE serial = {0} ", SqlNumberValue(Serial))
        ReadQuery(qry, nsXRefCodes)
        Return nsXRefCodes
    End Function

    ''' <summary>
    ''' Rows are kept but marked: qty is set to 0 and location to 'XXXX' on every log row of the
    ''' serial, whatever its type.
    ''' </summary>
    Public Sub dbCancelTransactions(ByVal Serial As String)
        Dim qry = String.Format("Update tbl_trans_log set qty = 0, location = 'XXXX'
                        WHERE serial = {0} ", SqlNumberValue(Serial))
        ReadQuery(qry, "")
    End Sub

    ''' <summary>
    ''' Uses exact, case-sensitive matches against four product names. Any other text, including the
    ''' same name with different spacing, returns False.
    ''' </summary>
    Private Function isUsedInDoor(ByVal product As String) As Boolean
        If product = "Atlantic Series" Then Return True
        If product = "Atl-Hybrid Series" Then Return True
        If product = "Hybrid Series" Then Return True
        If product = "Gulf Series" Then Return True
        Return False
    End Function
    ''' <summary>
    ''' The first matching rule wins, so an item containing "-PCL" that is also a setup gets "P".
    ''' For "TEMP-D-" items, field 1 of the unit config decides: a product accepted by isUsedInDoor
    ''' gives "G", anything else gives "R". Only that branch queries dbConfig. Items matching no
    ''' rule get "".
    ''' </summary>
    Private Function itmTypCode(ByVal serial As String, ByVal item As String) As String
        Dim _tmp As String
        If Left(item, 7) = "TEMP-P-" Or Left(item, 7) = "TEMP-U-" Then Return "G"
        If Left(item, 7) = "TEMP-D-" Then
            _tmp = dbConfig(serial)(1)
            If isUsedInDoor(_tmp) Then Return "G"
            Return "R"
        End If
        If item.Contains("-PCL") Then Return "P"
        If isSetup(item) Then Return "S"
        If isDoorAssy(item) Or isPacificDoor(item) Then Return "D"
        If isMaster(item) Then Return "M"
        Return ""
    End Function

    ''' <summary>
    ''' Tries the insert at most three times and stops at the first success. Each failure is logged
    ''' with its attempt number. After the third failure the exception is swallowed, so the caller
    ''' cannot tell the row was not written.
    ''' </summary>
    Public Sub logTransaction(ByVal serial As String, ByVal item As String, ByVal typ As String, ByVal buildAt As String,
                              ByVal shipAt As String, ByVal nsid As String, ByVal nsName As String, ByVal qty As String,
                              ByVal due As String, ByVal sqft As Single)
        For i As Integer = 1 To 3
            Try
                logTransaction_(serial, item, typ, buildAt, shipAt, nsid, nsName, qty, due, sqft)
                Exit For
            Catch ex As Exception
                dbLogError(serial, "Log Transaction", String.Format("{0} {1} {2} {3} try:{4} {5}", item, typ, nsName, qty, i, ex.Message))
                If Not i < 3 Then Exit For
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A due value that CDate cannot parse throws here, before any connection is opened. The retry
    ''' loop then repeats the same failure on every attempt. An empty due is stored as an empty
    ''' string, not NULL.
    ''' </summary>
    Private Sub logTransaction_(ByVal serial As String, ByVal item As String, ByVal typ As String, ByVal buildAt As String,
                               ByVal shipAt As String, ByVal nsid As String, ByVal nsName As String, ByVal qty As String,
                               ByVal due As String, ByVal sqft As Single)

        'item = item_code
        'typ = tran_type

        'qty = qty
        If due <> "" Then due = CDate(due).ToString("MM/dd/yyyy")

        Using conn As New SqlClient.SqlConnection(sCon)
            conn.Open()
            Using comm As New SqlClient.SqlCommand("INSERT INTO tbl_trans_log (serial, item_code, tran_type, build_at, ship_at, 
                                                             nsid, ns_name, qty, item_type, user_name, due, sqft ) Values (@Serial, @Item, @Typ, @BuildAt, @ShipAt, 
                                                             @NSID, @NsName, @qty, @itmTyp, @user_name, @due, @sqft )", conn)
                comm.Parameters.AddWithValue("@Serial", serial)
                comm.Parameters.AddWithValue("@Item", item)
                comm.Parameters.AddWithValue("@Typ", typ)
                comm.Parameters.AddWithValue("@BuildAt", buildAt)
                comm.Parameters.AddWithValue("@ShipAt", shipAt)
                comm.Parameters.AddWithValue("@NSID", nsid)
                comm.Parameters.AddWithValue("@NsName", nsName)
                comm.Parameters.AddWithValue("@qty", qty)
                ' item_type is derived at insert time. Later lookups by 'S', 'D', 'M' or 'P'
                ' depend on this value rather than on anything the caller passes.
                comm.Parameters.AddWithValue("@itmTyp", itmTypCode(serial, item))
                comm.Parameters.AddWithValue("@user_name", MyUser(3))
                comm.Parameters.AddWithValue("@due", due)
                comm.Parameters.AddWithValue("@sqft", sqft)
                comm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Uses the same three-attempt pattern as logTransaction: each failure is logged and the final
    ''' exception is swallowed.
    ''' </summary>
    Public Sub dbUpdateTransaction(ByVal assyID As String, ByVal loc As String, ByVal qty As String, ByVal bin As String)
        For i As Integer = 1 To 3
            Try
                UpdateTransaction(assyID, loc, qty, bin)
                Exit For
            Catch ex As Exception
                dbLogError(assyID, "Update Trans", String.Format("{0} {1} try:{2} {3}", bin, qty, i, ex.Message))
                If i = 3 Then Exit For
            End Try
        Next
    End Sub

    Private Sub UpdateTransaction(ByVal assyID As String, ByVal loc As String, ByVal qty As String, ByVal bin As String)
        Using conn As New SqlClient.SqlConnection(sCon)
            conn.Open()
            Using comm As New SqlClient.SqlCommand("UPDATE tbl_trans_log SET qty_done = (CASE WHEN qty >= qty_done + @qty THEN qty_done + @qty ELSE qty END),
                                                location = @Loc, bin = @bin WHERE nsid = @nsid", conn)
                comm.Parameters.AddWithValue("@qty", qty)
                comm.Parameters.AddWithValue("@loc", loc)
                comm.Parameters.AddWithValue("@bin", bin)
                comm.Parameters.AddWithValue("@nsid", assyID)
                comm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Sets the due text on all the serial's 'S' rows. The date is normalised to MM/dd/yyyy first,
    ''' and an empty due writes an empty string.
    ''' </summary>
    Public Function dbUpdateSO_Due(ByVal serial As String, ByVal due As String) As String
        Dim nsid As String = ""
        If due <> "" Then due = CDate(due).ToString("MM/dd/yyyy")
        Dim qry As String = String.Format("UPDATE tbl_trans_log SET due = '{0}'
                        WHERE Serial = {1} AND tran_type = 'S' ", due, SqlNumberValue(serial))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Same as dbUpdateSO_Due, but limited to 'W' rows of one item code.
    ''' </summary>
    Public Function dbUpdateWO_Due(ByVal serial As String, ByVal item_code As String, ByVal due As String) As String
        Dim nsid As String = ""
        If due <> "" Then due = CDate(due).ToString("MM/dd/yyyy")
        Dim qry As String = String.Format("UPDATE tbl_trans_log SET due = '{0}'
                        WHERE Serial = {1} AND item_code = '{2}' AND tran_type = 'W' ", due, SqlNumberValue(serial), SqlTextValue(item_code))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Same as dbUpdateSO_Due, but limited to 'T' rows of one item code.
    ''' </summary>
    Public Function dbUpdateTO_Due(ByVal serial As String, ByVal item_code As String, ByVal due As String) As String
        Dim nsid As String = ""
        If due <> "" Then due = CDate(due).ToString("MM/dd/yyyy")
        Dim qry As String = String.Format("UPDATE tbl_trans_log SET due = '{0}'
                        WHERE Serial = {1} AND item_code = '{2}' AND tran_type = 'T' ", due, SqlNumberValue(serial), SqlTextValue(item_code))
        ReadQuery(qry, nsid)
        Return nsid
    End Function

    ''' <summary>
    ''' Writes one scan row per call with no retry, stamped with MyUser(3). These rows feed dbScans
    ''' and the BELRATO reports.
    ''' </summary>
    Public Sub logScan(ByVal serial As String, ByVal item As String, ByVal _event As String)

        Using conn As New SqlClient.SqlConnection(sCon)
            conn.Open()
            Using comm As New SqlClient.SqlCommand("INSERT INTO tbl_scan_log (serial, item_code, event, user_name ) Values (@Serial, @Item, @event, @user_name )", conn)
                comm.Parameters.AddWithValue("@Serial", serial)
                comm.Parameters.AddWithValue("@Item", item)
                comm.Parameters.AddWithValue("@event", _event)
                comm.Parameters.AddWithValue("@user_name", MyUser(3))
                comm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns each project name with its customer, one row per distinct pair, for projects whose
    ''' status is below 3.
    ''' </summary>
    Public Function dbSelectProjectNames(ByVal cust As String) As String(,)
        Dim proj(-1, -1) As String
        Dim qry As String = String.Format("SELECT DISTINCT proName, customer FROM pro_master WHERE customer = {0} and status < 3 ORDER BY proName", SqlNumberValue(cust))
        ReadQuery(qry, proj)
        Return proj
    End Function
    ''' <summary>
    ''' Returns every column of the customer's projects with this exact name and status below 3.
    ''' </summary>
    Public Function dbSelectProjects(ByVal name As String, ByVal cust As String) As String(,)
        Dim proj(-1, -1) As String
        Dim qry As String = String.Format("SELECT * FROM pro_master WHERE proName = '{0}' and customer = {1} and status < 3 ", SqlTextValue(name), SqlNumberValue(cust))
        ReadQuery(qry, proj)
        Return proj
    End Function

    Public Function dbSelectProjects(ByVal cust As String) As String(,)
        Dim proj(-1, -1) As String
        Dim qry As String = String.Format("SELECT * FROM pro_master WHERE customer = {0} and status < 3 ", SqlNumberValue(cust))
        ReadQuery(qry, proj)
        Return proj
    End Function
    ''' <summary>
    ''' Like dbSelectProjects for a customer, but also includes status 20 rows.
    ''' </summary>
    Public Function dbSelectCopyProjects(ByVal cust As String) As String(,)
        Dim proj(-1, -1) As String
        Dim qry As String = String.Format("SELECT * FROM pro_master WHERE customer = {0} and ( status < 3 or status = 20 ) ", SqlNumberValue(cust))
        ReadQuery(qry, proj)
        Return proj
    End Function

    ''' <summary>
    ''' Returns the project row linked to a unit serial.
    ''' </summary>
    Public Function dbProject(ByVal serial As String) As String()
        Dim proj() As String = {}
        Dim qry As String = String.Format("SELECT * FROM pro_master WHERE unitserial = {0} ", SqlNumberValue(serial))
        ReadQuery_R(qry, proj)
        Return proj
    End Function

    ''' <summary>
    ''' Looks a project up by ProID as a single row, calling dbSession first as the insert routines
    ''' do.
    ''' </summary>
    Public Function dbProjectID(ByVal id As String) As String()
        dbSession()
        Dim proj() As String = {}
        Dim qry As String = String.Format("SELECT * FROM pro_master WHERE ProID = {0} ", SqlNumberValue(id))
        ReadQuery_R(qry, proj)
        Return proj
    End Function

    ''' <summary>
    ''' The UPDATE reads and increments the counter in one statement, and OUTPUT deleted returns the
    ''' value from before the increment. For example, a stored 500 is returned while 501 is left for
    ''' the next caller. There is no WHERE, so every tbl_Control row is changed, and only the first
    ''' returned value is read. With no row, Read finds nothing and reading column 0 throws.
    ''' </summary>
    Public Function dbGetNextProjectID() As Long
        dbSession()
        Using conn As New SqlClient.SqlConnection(sCon)
            conn.Open()
            Using comm As New SqlClient.SqlCommand("UPDATE tbl_Control Set nextProID = ((Select nextProID FROM tbl_Control)  + 1) OUTPUT deleted.nextProID", conn)
                Using reader As SqlClient.SqlDataReader = comm.ExecuteReader()
                    If Not reader Is Nothing Then
                        reader.Read()
                        Return CLng(reader(0))
                    End If
                    Return 0
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' A blank or whitespace-only value becomes DBNull.Value so a parameter stores NULL. Anything
    ''' else is passed to SqlDate.
    ''' </summary>
    Private Function dbDate(ByVal val As String) As Object
        If Trim(val) = "" Then Return DBNull.Value
        Return SqlDate(val)
    End Function

    ''' <summary>
    ''' Doubling each single quote keeps the value inside a '...' SQL literal, so it's becomes
    ''' it''s. Nothing is returned unchanged as Nothing.
    ''' </summary>
    Private Function SqlTextValue(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses with invariant culture and NumberStyles.Number, which accepts a sign, a decimal
    ''' point, thousands commas and surrounding spaces. "1,234.50" becomes "1234.50", with the
    ''' decimal's scale kept. Nothing, empty or unparsable input returns the literal NULL, so the
    ''' value can be spliced into a query without quotes.
    ''' </summary>
    Private Function SqlNumberValue(ByVal value As Object) As String
        Dim number As Decimal
        If Decimal.TryParse(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, number) Then
            Return number.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function


End Module
