' Reads and writes the tbl_BELRATO piece table and its tbl_scan_log history for per-location
' queue, production and report screens. belratoAdd_fromGlass expands each order item into one row
' per piece, starting at status 0 and ordstatus 0. Later calls raise Status, set ordStatus or move
' the piece with belratoMoveGlass, and logBELRATOScan appends scan rows keyed by the piece id.
' Most readers filter on the at column and on ordStatus = 0, so a piece leaves those lists once
' ordStatus changes or it moves to another location. Text and numbers built into query strings
' pass through SqlLiteralText or SqlLiteralNumber, while the methods that build SqlCommand objects
' use parameters and open and dispose their own connection from sCon.
Imports System.Data.SqlClient

Partial Module mDataSQL
    '=============================================================================================Queued TP Glass Window

    Public Function belratoGetQueuedGlass(loc As String) As String(,)
        ' Starts as an empty two-dimensional array, which ReadQuery fills with one row per piece.
        Dim q = New String(,) {}
        ' Queued pieces are those with status 2 on an open order (ordstatus 0). Sorting by serial,
        ' item and qtyitem keeps each order's pieces together in piece order.
        Dim sQry As String = String.Format("SELECT * FROM tbl_BELRATO 
                    WHERE at = '{0}' AND  status = 2  AND  ordstatus = 0 
                    ORDER BY serial, item, qtyitem ", SqlLiteralText(loc))
        ReadQuery(sQry, q)
        Return q
    End Function
    ''' <summary>
    ''' Like belratoGetQueuedGlass, but also returns pieces still at status 0 or 1 for the location.
    ''' Anything at status 3 or above is left out.
    ''' </summary>
    Public Function belratoGetOpenGlass(loc As String) As String(,)
        Dim q = New String(,) {}
        Dim sQry As String = String.Format("SELECT * FROM tbl_BELRATO 
                    WHERE at = '{0}' AND (status = 0 or status = 1 or status = 2)  AND  ordstatus = 0 
                    ORDER BY serial, item, qtyitem ", SqlLiteralText(loc))
        ReadQuery(sQry, q)
        Return q
    End Function
    Public Function belratoDistinctUsers(ByVal loc As String) As String()
        ' An empty loc returns Nothing, not an empty array, so callers must check for Nothing. In
        ' VB a Nothing string also equals "", so a null loc takes this path too.
        If loc = "" Then Return Nothing
        Dim s As String() = New String() {}
        Dim sQry As String = String.Format("SELECT DISTINCT EnteredBy FROM tbl_BELRATO 
                     WHERE at = '{0}' 
                     ORDER BY EnteredBy", SqlLiteralText(loc))
        ' ReadQuery_C fills a one-dimensional array from the single selected column.
        ReadQuery_C(sQry, s)
        Return s
    End Function
    Public Function belratoDistinctGlass(ByVal loc As String) As String()
        ' Same Nothing-on-empty rule as belratoDistinctUsers.
        If loc = "" Then Return Nothing
        Dim s As String() = New String() {}
        Dim sQry As String = String.Format("SELECT DISTINCT glass FROM tbl_BELRATO 
                     WHERE at = '{0}' 
                     ORDER BY glass", SqlLiteralText(loc))
        ReadQuery_C(sQry, s)
        Return s
    End Function

    Public Function belratoGetGlassItem(ByVal ID As String) As String()
        Dim q As String() = New String() {}
        ' ID goes through SqlLiteralNumber, so " 42 " becomes 42 and text that is not a whole
        ' number becomes NULL. "id = NULL" matches no row under standard NULL comparison, so q
        ' stays as whatever ReadQuery_R leaves for no match.
        Dim sQry As String = String.Format("SELECT * FROM tbl_BELRATO  WHERE id = {0} ", SqlLiteralNumber(ID))
        ReadQuery_R(sQry, q)
        Return q
    End Function
    Public Function belratoGetGlassItems(ByVal Serial As String) As String(,)
        Dim q = New String(,) {}
        ' Returns every open piece of one order whose Status is 3 or lower, across all locations,
        ' since there is no at filter.
        Dim sQry As String = String.Format("SELECT * FROM tbl_BELRATO  WHERE serial = {0} 
                     AND ordStatus = 0 and Status <= 3 ", SqlLiteralNumber(Serial))
        ReadQuery(sQry, q)
        Return q
    End Function

    Public Function belratoGetGlassItemsForCancel(ByVal Serial As String) As String(,)
        Dim q = New String(,) {}
        ' Unlike belratoGetGlassItems, there is no Status limit here, so pieces at any status on
        ' the open order are returned.
        Dim sQry As String = String.Format("SELECT * FROM tbl_BELRATO  WHERE serial = {0} 
                     AND ordStatus = 0 ", SqlLiteralNumber(Serial))
        ReadQuery(sQry, q)
        Return q
    End Function
    Public Function belratoBELRATOOperators(ByVal loc As String) As String(,)
        ' Same Nothing-on-empty rule as the other location lookups.
        If loc = "" Then Return Nothing
        Dim s = New String(,) {}
        ' The codes PO and NC are turned into the location values 07 and 06 that tbl_Users stores.
        ' Any other loc is used as given.
        If loc = "PO" Then loc = "07"
        If loc = "NC" Then loc = "06"
        ' Each row holds number, Full_Name and belratoAdmin for users flagged belratoProd at the
        ' location. Names starting with 11 or 16 are left out.
        Dim sQry As String = String.Format("SELECT number, Full_Name, belratoAdmin FROM tbl_Users 
                     WHERE location = '{0}' AND belratoProd = 1
                        AND Full_Name not like '11%'
                        AND Full_Name not like '16%'
                     ORDER BY Full_Name", SqlLiteralText(loc))
        ReadQuery(sQry, s)
        Return s
    End Function

    ''' <summary>
    ''' The bulk overload. Each row supplies a serial in column 0 and an item in column 1, and the
    ''' item row fetched by dbGlsItem goes on to the single-item overload.
    ''' </summary>
    Public Sub belratoAdd_fromGlass(ByVal glass As String(,), ByVal due As String, ByVal tid As String)
        ' For an empty array UBound gives -1, so the loop does not run and nothing is inserted.
        Dim last As Integer = UBound(glass, 1)
        For x As Integer = 0 To last
            Dim g As String() = dbGlsItem(glass(x, 0), glass(x, 1))
            belratoAdd_fromGlass(g, due, tid)
        Next
    End Sub
    ''' <summary>
    ''' Adds one tbl_BELRATO row for each piece of one order item. An empty quantity in column 2
    ''' skips the item.
    ''' </summary>
    Public Sub belratoAdd_fromGlass(ByVal glass As String(), ByVal due As String, ByVal tid As String)
        If glass(2) = "" Then Exit Sub
        ' The item is fetched again, so only serial and item are taken from the passed array.
        ' Quantity and the other fields come from g.
        Dim g As String() = dbGlsItem(glass(0), glass(1))
        ' The order's item count is read once and stored on every piece row of this item.
        Dim items As Integer = dbGlsItemCnt(glass(0))
        ' The quantity text is converted to Integer here. For example "3" inserts pieces with
        ' qtyitem 1, 2 and 3. Non-numeric text throws before any row is written.
        Dim qty As Integer = g(2)
        For x As Integer = 1 To qty
            belratoAdd_fromGlass(g, items, x, due, tid)
        Next
    End Sub
    ''' <summary>
    ''' Inserts a single piece row. The array positions are fixed: 0 serial, 1 item, 2 qty, 3 br, 4
    ''' color, 5 sqft, 6 weight, 7 polish, 8 miter, 9 norrevo, 10 w1, 11 h1, 12 shape, 13 process,
    ''' 14 edgework, 15 glass.
    ''' </summary>
    Public Sub belratoAdd_fromGlass(ByVal glass As String(), ByVal items As Integer, ByVal qtyItem As Integer, ByVal due As String, ByVal tid As String)
        If glass(2) = "" Then Exit Sub
        Using conn As New SqlConnection(sCon)
            conn.Open()
            Using cmdDBx As New SqlCommand("INSERT INTO tbl_BELRATO (at, br, ordstatus, serial, items, item, qty, qtyitem, status, statusdate,
                                                            lastevent, lastuser, duedate, glassid, TID,
                                                            glass, w1, h1, shape, process, edgework, sqft, weight, 
                                                            polish, miter, norrevo, color, enteredby, entereddate) 
                                                    Values (@at, @br,  @ordstatus, @serial, @items, @item, @qty, @qtyitem, @status, @statusdate,
                                                            @lastevent, @lastuser, @duedate, @glassid, @tid,
                                                            @glass, @w1, @h1, @shape, @process, @edgework, @sqft, @weight, 
                                                            @polish, @miter, @norrevo, @color, @enteredby, @entereddate) ", conn)

                ' at is derived from column 3 through temper_at, while br below keeps column 3
                ' unchanged.
                cmdDBx.Parameters.AddWithValue("@at", temper_at(glass(3)))
                cmdDBx.Parameters.AddWithValue("@br", glass(3))

                cmdDBx.Parameters.AddWithValue("@serial", glass(0))
                cmdDBx.Parameters.AddWithValue("@items", items)
                cmdDBx.Parameters.AddWithValue("@item", glass(1))
                cmdDBx.Parameters.AddWithValue("@qty", glass(2))
                cmdDBx.Parameters.AddWithValue("@qtyitem", qtyItem)
                ' New pieces start with ordstatus 0 and status 0. BELRATOCountInReview counts them,
                ' but the queued list and GetOverview leave them out until status is raised.
                cmdDBx.Parameters.AddWithValue("@ordstatus", CInt(0))
                cmdDBx.Parameters.AddWithValue("@status", CInt(0))
                ' The piece label joins serial, item and piece number as
                ' serial-pad2(item).pad2(qtyItem), so each piece of an item gets its own glassid.
                cmdDBx.Parameters.AddWithValue("@glassid", String.Format("{0}-{1}.{2}", glass(0), pad2(glass(1)), pad2(qtyItem)))
                ' The status date is sent as text with a 12-hour clock plus AM/PM, the same format
                ' used by the status setters below.
                cmdDBx.Parameters.AddWithValue("@statusdate", Now.ToString("MM/dd/yyyy hh:mm:ss tt"))
                cmdDBx.Parameters.AddWithValue("@lastevent", "REVIEW")
                cmdDBx.Parameters.AddWithValue("@lastuser", MyUser(3))
                cmdDBx.Parameters.AddWithValue("@duedate", due)

                cmdDBx.Parameters.AddWithValue("@glass", glass(15))
                cmdDBx.Parameters.AddWithValue("@w1", glass(10))
                cmdDBx.Parameters.AddWithValue("@h1", glass(11))
                cmdDBx.Parameters.AddWithValue("@shape", glass(12))
                cmdDBx.Parameters.AddWithValue("@process", glass(13))
                cmdDBx.Parameters.AddWithValue("@edgework", glass(14))
                cmdDBx.Parameters.AddWithValue("@sqft", glass(5))
                cmdDBx.Parameters.AddWithValue("@weight", glass(6))

                cmdDBx.Parameters.AddWithValue("@polish", glass(7))
                cmdDBx.Parameters.AddWithValue("@miter", glass(8))
                cmdDBx.Parameters.AddWithValue("@norrevo", glass(9))
                cmdDBx.Parameters.AddWithValue("@color", glass(4))
                cmdDBx.Parameters.AddWithValue("@TID", tid)
                cmdDBx.Parameters.AddWithValue("@enteredby", mGlobal.MyUser(3))
                ' The entered date carries only the day, with no time part.
                cmdDBx.Parameters.AddWithValue("@entereddate", Now.ToString("M/d/yyyy"))

                cmdDBx.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Overwrites the editable fields of one piece from a caller array whose positions are fixed: 2
    ''' br, 11 to 25 the order and size fields, 30 norrevo, 31 color, 41 width, 42 height. The array
    ''' must reach index 42.
    ''' </summary>
    Public Sub belratoUpdateGlass(ByVal glass As String(), ByVal ID As String)
        ' An empty shape at position 23 skips the whole update.
        If glass(23) = "" Then Exit Sub
        Using conn As New SqlConnection(sCon)
            conn.Open()
            Using cmdDBx As New SqlCommand("UPDATE tbl_BELRATO SET br = @BR, Rush = @Rush, Note = @Note, norrevoNote = @norrevoNote, 
                                                                 Ordered = @ordered, DueDate = @DueDate, Glass = @glass,
                                                                 w1 = @w1, h1 = @h1, h2 = @h2, w2 = @w2, s1 = @s1, s2 = @s2, shape = @shape,  
                                                                 process = @process, edgework = @edgework, norrevo = @norrevo, color = @color, 
                                                                 width = @width, height = @height   
                                              WHERE id = @id ", conn)

                cmdDBx.Parameters.AddWithValue("@br", glass(2))
                cmdDBx.Parameters.AddWithValue("@rush", glass(11))
                cmdDBx.Parameters.AddWithValue("@note", glass(12))
                cmdDBx.Parameters.AddWithValue("@norrevoNote", glass(13))

                cmdDBx.Parameters.AddWithValue("@ordered", glass(14))
                cmdDBx.Parameters.AddWithValue("@duedate", glass(15))

                cmdDBx.Parameters.AddWithValue("@glass", glass(16))

                cmdDBx.Parameters.AddWithValue("@w1", glass(17))
                cmdDBx.Parameters.AddWithValue("@h1", glass(18))
                cmdDBx.Parameters.AddWithValue("@h2", glass(19))
                cmdDBx.Parameters.AddWithValue("@w2", glass(20))
                cmdDBx.Parameters.AddWithValue("@s1", glass(21))
                cmdDBx.Parameters.AddWithValue("@s2", glass(22))

                cmdDBx.Parameters.AddWithValue("@shape", glass(23))
                cmdDBx.Parameters.AddWithValue("@process", glass(24))
                cmdDBx.Parameters.AddWithValue("@edgework", glass(25))

                cmdDBx.Parameters.AddWithValue("@norrevo", glass(30))
                cmdDBx.Parameters.AddWithValue("@color", glass(31))

                cmdDBx.Parameters.AddWithValue("@width", glass(41))
                cmdDBx.Parameters.AddWithValue("@height", glass(42))

                cmdDBx.Parameters.AddWithValue("@id", ID)

                cmdDBx.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Changing AT moves the piece to another location's lists, because the queue, open and report
    ''' queries all filter on at.
    ''' </summary>
    Public Sub belratoMoveGlass(ByVal id As String, ByVal loc As String)
        Using conn As New SqlConnection(sCon)
            conn.Open()
            Using cmdDBx As New SqlCommand("UPDATE tbl_BELRATO SET AT = @At 
                                              WHERE id = @id ", conn)
                cmdDBx.Parameters.AddWithValue("@At", loc)
                cmdDBx.Parameters.AddWithValue("@id", id)
                cmdDBx.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Runs the DELETE through ReadQuery_R and discards q. A non-numeric id becomes "id = NULL",
    ''' which deletes nothing.
    ''' </summary>
    Public Sub belratoDeleteGlass(ByVal id As String)
        Dim q As String() = New String() {}
        Dim s As String = String.Format("DELETE FROM tbl_BELRATO WHERE id = {0} ", SqlLiteralNumber(id))
        ReadQuery_R(s, q)
    End Sub

    ''' <summary>
    ''' Sets the order status of one piece. Any nonzero value removes the piece from every reader
    ''' here that requires ordStatus = 0.
    ''' </summary>
    Public Sub belratoSetOrdStatus(ByVal ID As String, ordStatus As Integer)
        Dim q As String() = New String() {}
        ' The readable event name for LastEvent comes from belratoOrdStatus_ToString.
        Dim event_name As String = belratoOrdStatus_ToString(ordStatus)
        '                             --   USER  ORDSTATUS CHANGED            
        '                                    1-Canceled         
        Dim s As String = String.Format("UPDATE tbl_BELRATO SET ordStatus = {0} , 
                                    StatusDate = '{1}' ,
                                    LastEvent = '{2}' ,
                                    LastUser = '{3}'  
                    WHERE id = {4} ", ordStatus, Now.ToString("MM/dd/yyyy hh:mm:ss tt"), SqlLiteralText(event_name), SqlLiteralText(MyUser(3)), SqlLiteralNumber(ID))
        ' The command runs through ReadQuery_R, so no affected-row count comes back.
        ReadQuery_R(s, q)

    End Sub

    ''' <summary>
    ''' The simple status setter: the event name comes from belratoStatus_ToString and LastUser is
    ''' the current user MyUser(3). The integer status is written into the query text without
    ''' quotes.
    ''' </summary>
    Public Sub belratoSetStatus(ByVal ID As String, status As Integer)
        Dim q As String() = New String() {}
        Dim event_name As String = belratoStatus_ToString(status)
        '                             --   USER  STATUS CHANGED               0-Review
        '                                                                    0-Queued               
        '                                                                     1-Started          
        '                                                                     2-Started    CNC
        '                                                                     3-Done   -                     
        Dim s As String = String.Format("UPDATE tbl_BELRATO SET Status = {0} , 
                                    StatusDate = '{1}' ,
                                    LastEvent = '{2}' ,
                                    LastUser = '{3}'  
                                    
                    WHERE id = {4} ", status, Now.ToString("MM/dd/yyyy hh:mm:ss tt"), SqlLiteralText(event_name), SqlLiteralText(MyUser(3)), SqlLiteralNumber(ID))
        ReadQuery_R(s, q)

    End Sub
    ''' <summary>
    ''' Parameterized status setter where the caller supplies the event name and operator instead of
    ''' the current user. It also overwrites rack and comment.
    ''' </summary>
    Public Sub belratoSetStatus(ByVal ID As String, status As Integer, StatusName As String, [operator] As String, rack As String, note As String)
        '                             --   USER  STATUS CHANGED               0-Review
        '                                                                    0-Queued               
        '                                                                     1-Started          
        '                                                                     2-Started    CNC
        '                                                                     3-Done   -                     
        Using conn As New SqlConnection(sCon)
            conn.Open()
            Using cmdDBx As New SqlCommand("UPDATE tbl_BELRATO SET Status = @Status , 
                                    StatusDate = @StatusDate ,
                                    LastEvent = @LastEvent ,
                                    LastUser = @LastUser,  
                                    rack = @rack,  
                                    comment = @comment

                    WHERE id = @id ", conn)
                cmdDBx.Parameters.AddWithValue("@Status", status)
                cmdDBx.Parameters.AddWithValue("@StatusDate", Now.ToString("MM/dd/yyyy hh:mm:ss tt"))
                ' If(x, "") turns a Nothing argument into an empty string, so these columns get ""
                ' rather than a missing parameter.
                cmdDBx.Parameters.AddWithValue("@LastEvent", If(StatusName, ""))
                cmdDBx.Parameters.AddWithValue("@LastUser", If([operator], ""))
                ' The rack passes through CleanBC first, and any Nothing result is also turned
                ' into "".
                cmdDBx.Parameters.AddWithValue("@rack", If(CleanBC(rack), ""))
                cmdDBx.Parameters.AddWithValue("@comment", If(note, ""))
                cmdDBx.Parameters.AddWithValue("@id", ID)
                cmdDBx.ExecuteNonQuery()
            End Using
        End Using

    End Sub
    ''' <summary>
    ''' Same as the previous overload but leaves Status untouched. It only stamps the date, event,
    ''' operator, rack and comment.
    ''' </summary>
    Public Sub belratoSetStatus(ByVal ID As String, StatusName As String, [operator] As String, rack As String, note As String)
        '                             --   USER  STATUS CHANGED               
        Using conn As New SqlConnection(sCon)
            conn.Open()
            Using cmdDBx As New SqlCommand("UPDATE tbl_BELRATO SET StatusDate = @StatusDate ,
                                    LastEvent = @LastEvent ,
                                    LastUser = @LastUser,  
                                    rack = @rack,  
                                    comment = @comment

                    WHERE id = @id ", conn)
                cmdDBx.Parameters.AddWithValue("@StatusDate", Now.ToString("MM/dd/yyyy hh:mm:ss tt"))
                cmdDBx.Parameters.AddWithValue("@LastEvent", If(StatusName, ""))
                cmdDBx.Parameters.AddWithValue("@LastUser", If([operator], ""))
                cmdDBx.Parameters.AddWithValue("@rack", If(CleanBC(rack), ""))
                cmdDBx.Parameters.AddWithValue("@comment", If(note, ""))
                cmdDBx.Parameters.AddWithValue("@id", ID)
                cmdDBx.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Counts the serial's open pieces at Status 3. The count text is returned through VB's
    ''' implicit String-to-Integer conversion.
    ''' </summary>
    Public Function belratoGetGlassStarted(ByVal serial As String) As Integer
        Dim q As String = ""
        Dim s As String = String.Format("SELECT count(id) FROM tbl_BELRATO  
                     WHERE Serial = {0}
                       AND Status = 3 AND OrdStatus = 0 ", SqlLiteralNumber(serial))
        ReadQuery(s, q)
        ' A failed query gives an empty string, which becomes 0. Any other non-numeric text
        ' throws when converted to Integer.
        If q = "" Then q = 0
        Return q
    End Function

    ''' <summary>
    ''' Counts open pieces of the serial still at Status 0, which is where every row from
    ''' belratoAdd_fromGlass starts.
    ''' </summary>
    Public Function BELRATOCountInReview(ByVal serial As String) As Integer
        Dim q As String = ""
        Dim s As String = String.Format("SELECT count(id) FROM tbl_BELRATO  
                     WHERE Serial = {0} AND Status = 0 AND OrdStatus = 0 ", SqlLiteralNumber(serial))
        ReadQuery(s, q)
        ' The empty-result case becomes 0 here as well.
        If q = "" Then q = 0
        Return q
    End Function

    ''' <summary>
    ''' Returns every scan log row for one piece id, oldest first. These are the rows written by the
    ''' logBELRATOScan overloads.
    ''' </summary>
    Public Function dbBELRATOScans(ByVal id As String) As String(,)
        Dim q = New String(,) {}
        Dim s = String.Format("Select * FROM tbl_scan_log
                        WHERE belrato_id = {0} ORDER BY time_stamp ", SqlLiteralNumber(id))
        ReadQuery(s, q)
        Return q
    End Function

    ''' <summary>
    ''' Finds a transaction log code that starts with TEMP and ends with serial-item. For example
    ''' serial 12345 and item 3 give the pattern '%12345-3'. Only tran_type 'A' rows count.
    ''' </summary>
    Public Function GetItemCodeFromTranLog(serial As String, item As String) As String
        Dim q As String = ""
        Dim s As String = String.Format("SELECT item_code FROM tbl_trans_log  WHERE 
                            item_code LIKE 'TEMP%' AND 
                            item_code LIKE '%{0}-{1}' AND 
                            tran_type = 'A' ", SqlLiteralText(serial), SqlLiteralText(item))
        ReadQuery(s, q)
        Return q
    End Function

    ''' <summary>
    ''' Returns serial, item, qtyitem and glassid in that order. The scan loggers read positions 0,
    ''' 1 and 3.
    ''' </summary>
    Public Function GetGlassID_PartsFromBELRATO(ID As String) As String()
        Dim q() As String = New String() {}
        Dim s As String = String.Format("SELECT serial, item, qtyitem, glassid FROM tbl_BELRATO WHERE id = {0} ", SqlLiteralNumber(ID))
        ReadQuery_R(s, q)
        Return q
    End Function
    Public Sub logBELRATOScan(belratoID As String, belratoEvent As String, machine As String)
        'SCAN_LOG    
        '  Used as the routing for glass  

        Dim glass() As String = GetGlassID_PartsFromBELRATO(belratoID)
        ' When the id matches no row, q may not reach index 3, and this line throws before
        ' anything is logged.
        Dim s_glassid As String = glass(3)
        Dim item_code As String = GetItemCodeFromTranLog(glass(0), glass(1))
        ' The stored event text is "Glass <event> , <machine>". For example event Cut at machine
        ' T1 gives "Glass Cut , T1".
        Dim v As String = String.Format("Glass {0} , {1}", belratoEvent, machine)

        Using conn As New SqlConnection(sCon)
            conn.Open()
            ' Unlike the rack overload, this always inserts. It records the current user and
            ' leaves belrato_rack unset.
            Using cmdDBx As New SqlCommand("INSERT INTO tbl_scan_log (serial, item_code, event, user_name, belrato_ID, belrato_event ) Values (@Serial, @item_code, @Event, @user_name, @belrato_ID, @belrato_event )", conn)
                cmdDBx.Parameters.AddWithValue("@Serial", glass(0))
                cmdDBx.Parameters.AddWithValue("@item_code", item_code)
                cmdDBx.Parameters.AddWithValue("@Event", v)
                cmdDBx.Parameters.AddWithValue("@user_name", MyUser(3))
                cmdDBx.Parameters.AddWithValue("@belrato_ID", belratoID)
                cmdDBx.Parameters.AddWithValue("@belrato_Event", belratoEvent)
                cmdDBx.ExecuteNonQuery()
            End Using
        End Using

    End Sub
    ''' <summary>
    ''' Maps a station name to the description stored in the scan log. For example "Cut" gives
    ''' "Glass Processed at Cut Table". The two print events keep their own text, and any other
    ''' value becomes "Glass &lt;value&gt;".
    ''' </summary>
    Private Function eventDesc(ByVal val As String) As String
        If val = "Cut" Then Return "Glass Processed at Cut Table"
        If val = "Polish" Then Return "Glass Processed at Polish"
        If val = "Miter" Then Return "Glass Processed at Miter"
        If val = "Waterjet" Then Return "Glass Processed at WaterJet"
        If val = "Wash" Then Return "Glass Processed at Wash"
        If val = "Oven" Then Return "Glass Processed at Oven"
        If val = "Wrap" Then Return "Glass Processed at Wrap"
        If val = "Office Print" Then Return val
        If val = "RePrint" Then Return val
        Return String.Format("Glass {0}", val)
    End Function

    ''' <summary>
    ''' Scan logger used with an explicit operator and rack. The event text goes through eventDesc,
    ''' and the insert is skipped when the same scan was logged recently.
    ''' </summary>
    Public Sub logBELRATOScan(belratoID As String, belratoEvent As String, [operator] As String, machine As String, rack As String)
        'SCAN_LOG    
        '  Used as the routing for glass  

        Dim glass() As String = GetGlassID_PartsFromBELRATO(belratoID)
        Dim s_glassid As String = glass(3)
        Dim item_code As String = GetItemCodeFromTranLog(glass(0), glass(1))
        ' Event Cut at machine T1 gives "Glass Processed at Cut Table , T1".
        Dim v As String = String.Format("{0} , {1}", eventDesc(belratoEvent), machine)

        Using conn As New SqlConnection(sCon)
            conn.Open()
            ' INSERT ... SELECT with NOT EXISTS inserts nothing if a row with the same piece id,
            ' event and rack has a time_stamp in the last 30 minutes by the server clock. A
            ' repeated scan within that window is dropped without any error.
            Using cmdDBx As New SqlCommand("INSERT INTO tbl_scan_log (serial, item_code, [event], [user_name], belrato_ID, belrato_event, belrato_rack) 
                                             Select @Serial, @item_code, @Event, @user_name, @belrato_ID, @belrato_event, @belrato_rack 
                                        WHERE
    	                                    Not EXISTS
    	                                    (SELECT * from tbl_scan_log as t2
    		                                    WHERE belrato_ID = @belrato_ID 
    		                                        And belrato_event = @belrato_event And belrato_rack = @belrato_rack 
    		                                        And time_stamp between dateadd(minute, -30, getdate()) And getdate())", conn)
                cmdDBx.Parameters.AddWithValue("@Serial", glass(0))
                cmdDBx.Parameters.AddWithValue("@item_code", item_code)
                cmdDBx.Parameters.AddWithValue("@Event", v)
                cmdDBx.Parameters.AddWithValue("@user_name", [operator])
                cmdDBx.Parameters.AddWithValue("@belrato_ID", belratoID)
                cmdDBx.Parameters.AddWithValue("@belrato_Event", belratoEvent)
                ' The rack is passed through CleanBC, and the same cleaned value is used in the
                ' duplicate check.
                cmdDBx.Parameters.AddWithValue("@belrato_Rack", CleanBC(rack))
                cmdDBx.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Builds a due-date summary for a location. Each row holds DueDate, Status, Glass, piece
    ''' count, total sqft, total polish and Process for one group.
    ''' </summary>
    Public Function GetOverview(ByVal loc As String) As String(,)
        Dim q = New String(,) {}
        ' The window starts at the date returned by qgtgetOldestOpen for the location and ends
        ' before the day 14 days from today.
        Dim oldest = qgtgetOldestOpen(loc)
        ' Status > 0 leaves out pieces still in review. Rows are grouped by the full DueDate
        ' value, not the date cast used in the window.
        Dim s As String = String.Format("SELECT DueDate, Status, Glass, count(id), sum(sqft), sum(polish), Process 
                     FROM tbl_BELRATO  
                     WHERE at = '{0}' 
                           AND CAST(duedate as Date) >= '{1}' 
                           AND CAST(duedate as Date) < '{2}' 
                           AND Status > 0 AND OrdStatus = 0 
                     GROUP BY DueDate, Status, Glass, Process", SqlLiteralText(loc), oldest, Today.AddDays(14))
        ReadQuery(s, q)
        Return q
    End Function

    ''' <summary>
    ''' Totals one event at a location for one calendar day. dt must convert with CDate, and the
    ''' single row holds event, sqft total, row count and weight total.
    ''' </summary>
    Public Function GetGaugeData(ByVal loc As String, ByVal dt As String, ByVal evnt As String) As String()
        Dim q = New String() {}
        ' count and the sums run over joined scan rows, so a piece scanned twice for the event
        ' that day counts twice.
        Dim s As String = String.Format("SELECT belrato_event, sum(sqft), count(tbl_BELRATO.id), sum(weight) 
                     FROM tbl_scan_log INNER JOIN tbl_BELRATO ON tbl_scan_log.belrato_id = tbl_BELRATO.id  
                     WHERE at = '{0}' 
                           AND belrato_rack Not Like 'QD%' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' 
                     GROUP BY belrato_event
                     HAVING belrato_event= '{3}' ", SqlLiteralText(loc), CDate(dt), CDate(dt).AddDays(1), SqlLiteralText(evnt))
        ReadQuery_R(s, q)
        Return q
    End Function

    ''' <summary>
    ''' Lists the users who logged scans at the location between dt1 and the end of dt2. For dt1 3/1
    ''' and dt2 3/5 the stamps must be after 3/1 00:00 and before 3/6 00:00.
    ''' </summary>
    Public Function belratoDistinctLogUsers(ByVal loc As String, ByVal evnt As String, ByVal dt1 As String, ByVal dt2 As String) As String()
        If loc = "" Then Return Nothing
        Dim s As String() = New String() {}
        Dim sQry As String = String.Format("SELECT DISTINCT User_name
                     FROM tbl_scan_log INNER JOIN tbl_BELRATO ON tbl_scan_log.belrato_id = tbl_BELRATO.id  
                     WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' ", SqlLiteralText(loc), CDate(dt1), CDate(dt2).AddDays(1))

        ' "All" turns off the event filter. Any other value must match belrato_event exactly.
        If evnt <> "All" Then
            sQry &= String.Format("AND belrato_event = '{0}'", SqlLiteralText(evnt))
        End If
        sQry &= " ORDER BY User_name"
        ReadQuery_C(sQry, s)
        Return s
    End Function

    ''' <summary>
    ''' Distinct racks scanned at the location in the date range, using the same whole-day range and
    ''' "All" rule as belratoDistinctLogUsers.
    ''' </summary>
    Public Function belratoDistinctLogRacks(ByVal loc As String, ByVal evnt As String, ByVal dt1 As String, ByVal dt2 As String) As String()
        If loc = "" Then Return Nothing
        Dim s As String() = New String() {}
        ' HOLD, Release, Print and Complete events are left out here, but not in
        ' belratoDistinctLogUsers.
        Dim sQry As String = String.Format("SELECT DISTINCT belrato_rack 
                     FROM tbl_scan_log INNER JOIN tbl_BELRATO ON tbl_scan_log.belrato_id = tbl_BELRATO.id  
                     WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}'  
                           AND (belrato_event <> 'HOLD' AND belrato_event <> 'Release' 
                           AND belrato_event <> 'Print' AND belrato_event <> 'Complete' ) ", SqlLiteralText(loc), CDate(dt1), CDate(dt2).AddDays(1))

        ' Each appended clause relies on the trailing space the base query leaves before it.
        If evnt <> "All" Then
            sQry &= String.Format("AND belrato_event = '{0}'", SqlLiteralText(evnt))
        End If

        sQry &= " ORDER BY belrato_rack"
        ReadQuery_C(sQry, s)
        Return s
    End Function

    ''' <summary>
    ''' Overload of belratoDistinctGlass that lists glass types from scans in a date range, not from
    ''' all pieces at the location.
    ''' </summary>
    Public Function belratoDistinctGlass(ByVal loc As String, ByVal evnt As String, ByVal dt1 As String, ByVal dt2 As String) As String()
        If loc = "" Then Return Nothing
        Dim s As String() = New String() {}
        Dim sQry As String = String.Format("SELECT DISTINCT glass
                     FROM tbl_scan_log INNER JOIN tbl_BELRATO ON tbl_scan_log.belrato_id = tbl_BELRATO.id  
                     WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}'  
                           AND (belrato_event <> 'HOLD' AND belrato_event <> 'Release' 
                           AND belrato_event <> 'Print' AND belrato_event <> 'Complete' ) ", SqlLiteralText(loc), CDate(dt1), CDate(dt2).AddDays(1))

        If evnt <> "All" Then
            sQry &= String.Format("AND belrato_event = '{0}'", SqlLiteralText(evnt))
        End If

        sQry &= " ORDER BY Glass"
        ReadQuery_C(sQry, s)
        Return s
    End Function

    ''' <summary>
    ''' Detail rows for the report: one row per scan joined to its piece, oldest first. HOLD,
    ''' Release, Print and Complete scans are excluded.
    ''' </summary>
    Public Function belratoLoadEvents(ByVal loc As String, ByVal evnt As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        'Called Opt2 Report .. Details
        If loc = "" Then Return Nothing
        Dim q = New String(,) {}
        Dim sQry As String = String.Format("SELECT time_stamp, belrato_event, user_name, event, br, glass, sqft, weight, 
                            polish, miter, glassid, item_code, belrato_rack, tbl_BELRATO.id
                     FROM tbl_scan_log INNER JOIN tbl_BELRATO ON tbl_scan_log.belrato_id = tbl_BELRATO.id  
                     WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' 
                           AND (belrato_event <> 'HOLD' AND belrato_event <> 'Release' 
                           AND belrato_event <> 'Print' AND belrato_event <> 'Complete' ) ", SqlLiteralText(loc), CDate(dt1), CDate(dt2).AddDays(1))

        If evnt <> "All" Then
            sQry &= String.Format("AND belrato_event = '{0}'", SqlLiteralText(evnt))
        End If

        sQry &= " ORDER BY time_stamp  "
        ' Each row ends with tbl_BELRATO.id, so the caller can go back to the piece, for example
        ' with dbBELRATOScans.
        ReadQuery(sQry, q)
        Return q
    End Function

    ''' <summary>
    ''' Records one option entry for a facility along with the current user. getBelratoOpts reads
    ''' these rows back.
    ''' </summary>
    Public Sub logBELRATOOpt(facility As String, opt As String, value As Double, sqft As Double, pieces As Integer)
        Using conn As New SqlConnection(sCon)
            conn.Open()
            Using cmdDBx As New SqlCommand("INSERT INTO tbl_BELRATO_Opts (facility, opt, value, user_name, sqft, pieces) Values (@facility, @opt, @value, @user_name, @sqft, @pieces)", conn)
                cmdDBx.Parameters.AddWithValue("@facility", facility)
                cmdDBx.Parameters.AddWithValue("@opt", opt)
                cmdDBx.Parameters.AddWithValue("@value", CDbl(value))
                cmdDBx.Parameters.AddWithValue("@user_name", MyUser(3))
                cmdDBx.Parameters.AddWithValue("@sqft", CDbl(sqft))
                cmdDBx.Parameters.AddWithValue("@pieces", CInt(pieces))

                cmdDBx.ExecuteNonQuery()
            End Using
        End Using
    End Sub


    Public Function getBelratoOpts(ByVal loc As String, dt1 As String, dt2 As String) As String(,)
        If loc = "" Then Return Nothing
        Dim q = New String(,) {}
        ' Uses the same whole-day range as the scan reports: after dt1 and before the day after
        ' dt2.
        Dim sQry As String = String.Format("SELECT * FROM tbl_BELRATO_Opts
                     WHERE facility = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' ",
                           SqlLiteralText(loc), CDate(dt1), CDate(dt2).AddDays(1))
        sQry &= " ORDER BY id  "
        ReadQuery(sQry, q)
        Return q
    End Function

    ''' <summary>
    ''' Returns open pieces at the location with a nonzero NORREVO that were ordered on exactly dt1
    ''' and are due on or before dt2.
    ''' </summary>
    Public Function belratoNorrevoOrders(ByVal loc As String, dt1 As String, dt2 As String) As String(,)
        If loc = "" Then Return Nothing
        Dim q = New String(,) {}
        Dim sQry As String = String.Format("SELECT * FROM tbl_BELRATO
                     WHERE at = '{0}' 
                           AND cast(ordered as Date) = '{1}' 
                           AND cast(duedate as Date) <= '{2}' 
                           AND ordStatus = 0 AND NORREVO <> 0 ",
                           SqlLiteralText(loc), CDate(dt1), CDate(dt2))
        sQry &= " ORDER BY id  "
        ReadQuery(sQry, q)
        Return q
    End Function
    ''' <summary>
    ''' Lists the distinct days with activity for the location, optionally narrowed to one event and
    ''' one user. "All" turns either filter off.
    ''' </summary>
    Public Function belratoLoadDistinctActivityDates(ByVal loc As String, ByVal evnt As String, user As String, ByVal dt1 As String, ByVal dt2 As String) As String(,)
        'Called Opt2 Report .. Details
        If loc = "" Then Return Nothing
        Dim q = New String(,) {}

        ' The join to tbl_BELRATO_Activity keeps only events listed there. The constant '' adds a
        ' second, empty column to each row.
        Dim sQry As String = String.Format("SELECT distinct Cast(time_stamp as Date), ''
                     FROM tbl_BELRATO_Activity INNER JOIN (tbl_Scan_log INNER JOIN tbl_BELRATO ON belrato_id = tbl_BELRATO.id) ON Activity = belrato_event
                                          WHERE at = '{0}' 
                           AND time_stamp > '{1}' 
                           AND time_stamp < '{2}' 
                           AND belrato_rack Not Like 'QD%' ", SqlLiteralText(loc), CDate(dt1), CDate(dt2).AddDays(1))

        If evnt <> "All" Then
            sQry &= String.Format("AND belrato_event = '{0}' ", SqlLiteralText(evnt))
        End If

        If user <> "All" Then
            sQry &= String.Format("AND user_name = '{0}' ", SqlLiteralText(user))
        End If

        ReadQuery(sQry, q)
        Return q
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL string. For example O'Neil
    ''' becomes O''Neil, and Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlLiteralText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses the text as a whole number and writes it back in invariant form. For example " -7 "
    ''' becomes -7, while empty, null or non-numeric text, or a number outside Long's range, becomes
    ''' the literal NULL.
    ''' </summary>
    Private Function SqlLiteralNumber(ByVal value As String) As String
        Dim n As Long
        If value IsNot Nothing AndAlso Long.TryParse(value.Trim(), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, n) Then
            Return n.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function


End Module
