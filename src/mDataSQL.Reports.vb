' Stores and reads configuration records in tbl_config and builds the report tables the program
' shows. The configuration methods each open their own SqlConnection from sCon, send a
' parameterized command and close it when the Using block ends; file, BOM text and picture data
' are held as varbinary. dbConfigInsert creates a row under a caller-supplied id, and the other
' Sub and Function calls then change or read that row by the same id. The report functions put the
' start and end text, passed through SqlText, into SQL strings, give ReadQuery a 2 x 0 String
' array, and return that array. Several writers call dbSession before they connect, and the audit
' stamps take the user from mGlobal.MyUser(1).
Imports System.Data.SqlClient
Imports System.IO

Partial Module mDataSQL

#Region "Configuration Read & Writes"

    ''' <summary>
    ''' Approves a price by writing status, BOM price, user price and reason in one UPDATE; unlike
    ''' most writers here it calls no dbSession and sets no last_maintained stamp.
    ''' </summary>
    Public Sub dbConfigPriceApprove(ID As Long, status As String, bomPrice As String, userPrice As String, reason As String)

        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            ' The status = 8 condition means only a row that is at status 8 now is changed; for
            ' any other id or status nothing is updated, and because the ExecuteNonQuery row count
            ' is ignored the caller gets no signal.
            Using oComm As New SqlCommand("UPDATE tbl_config SET status = @Status, bomPrice = @Bomp, userPrice = @User, priceReason = @Reason WHERE id = @ID and status = 8 ", dbCon)
                oComm.Parameters.AddWithValue("@Status", status)
                oComm.Parameters.AddWithValue("@Bomp", bomPrice)
                oComm.Parameters.AddWithValue("@User", userPrice)
                oComm.Parameters.AddWithValue("@Reason", reason)
                oComm.Parameters.AddWithValue("@ID", ID)

                oComm.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Every detail value comes in as a String and goes to AddWithValue as text, so SQL Server does
    ''' any conversion to the column types and can fail on text it cannot convert. This update sets
    ''' no last_maintained columns, unlike the customer and status updates.
    ''' </summary>
    Public Sub dbConfigUpdateDetails(ID As Long, Color As String, Glass As String, Height As String, norrevo As String, stockdoor As String, fabdoor As String, heavy_thin As String, unit_glass As String,
                              fab_nofab As String, sqft_h As String, sqft_t As String, lites As String, drType As String, hingeSide As String, ripped As String, thevill As String, qty As String, lbs As String, ovRide As String, prodDetail As String)
        dbSession()
        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("UPDATE tbl_config SET color = @Color, glass = @Glass, height = @Height, norrevo = @norrevo, stockdoor = @stockdoor, fabstockdoor = @fabdoor, " &
                                            " heavy_thin = @heavy_thin, unit_glass = @unit_glass, fab_nofab = @fab_nofab, " &
                                            " sqft_h = @sqft_h, sqft_t = @sqft_t, lites = @lites, drType = @drType, hingeSide = @hingeSide, " &
                                            "rip = @rip, vill = @vill, qty = @qty, weight = @weight, " &
                                            " ovRide = @ovRide, prodDetail = @prodDetail WHERE id = @ID", dbCon)
                oComm.Parameters.AddWithValue("@Color", Color)
                oComm.Parameters.AddWithValue("@Glass", Glass)
                oComm.Parameters.AddWithValue("@Height", Height)
                oComm.Parameters.AddWithValue("@norrevo", norrevo)
                oComm.Parameters.AddWithValue("@stockdoor", stockdoor)
                ' The fabdoor argument is stored in the fabstockdoor column; dbOrderReport later
                ' shows that column as 'Y' when it equals 1.
                oComm.Parameters.AddWithValue("@fabdoor", fabdoor)
                oComm.Parameters.AddWithValue("@heavy_thin", heavy_thin)
                oComm.Parameters.AddWithValue("@unit_glass", unit_glass)
                oComm.Parameters.AddWithValue("@fab_nofab", fab_nofab)
                oComm.Parameters.AddWithValue("@sqft_h", sqft_h)
                oComm.Parameters.AddWithValue("@sqft_t", sqft_t)
                oComm.Parameters.AddWithValue("@lites", lites)
                oComm.Parameters.AddWithValue("@drType", drType)
                oComm.Parameters.AddWithValue("@hingeSide", hingeSide)
                ' Parameter names do not match argument names here: ripped goes to column rip,
                ' thevill to vill, and lbs (below) to weight.
                oComm.Parameters.AddWithValue("@rip", ripped)
                oComm.Parameters.AddWithValue("@vill", thevill)
                oComm.Parameters.AddWithValue("@qty", qty)
                oComm.Parameters.AddWithValue("@weight", lbs)
                oComm.Parameters.AddWithValue("@ovRide", ovRide)
                oComm.Parameters.AddWithValue("@prodDetail", prodDetail)
                oComm.Parameters.AddWithValue("@ID", ID)

                oComm.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Changes the branch, customer, PO and builder of one row and stamps who changed it and when;
    ''' an id with no row updates nothing and raises no error.
    ''' </summary>
    Public Sub dbConfigUpdateCustomer(ID As Long, Br As String, Cust As String, PO As String, Builder As String)

        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("UPDATE tbl_config SET location = @Br, customer = @Cust, po_number = @PO, builder = @Builder, last_maintained_by = @User, last_maintained = @Time WHERE id = @ID", dbCon)
                oComm.Parameters.AddWithValue("@Br", Br)
                oComm.Parameters.AddWithValue("@Cust", Cust)
                oComm.Parameters.AddWithValue("@PO", PO)
                oComm.Parameters.AddWithValue("@Builder", Builder)
                oComm.Parameters.AddWithValue("@User", mGlobal.MyUser(1))
                ' Now is the local clock of the workstation running the program, not the database
                ' server's time, so stamps from different machines may not line up.
                oComm.Parameters.AddWithValue("@Time", Now)
                oComm.Parameters.AddWithValue("@ID", ID)

                oComm.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Sets a new status with its cancel reason and the audit stamp; the cancel reason is written
    ''' whatever status is passed, so callers pass an empty reason when they are not cancelling.
    ''' </summary>
    Public Sub dbConfigUpdateStatusAndReason(ID As Long, status As ConfigStatus, cancelReason As String)
        dbSession()
        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("UPDATE tbl_config SET status = @Status, cancelReason = @Cancel, last_maintained_by = @User, last_maintained = @Time WHERE id = @ID", dbCon)
                oComm.Parameters.AddWithValue("@Status", status)
                oComm.Parameters.AddWithValue("@Cancel", cancelReason)
                oComm.Parameters.AddWithValue("@User", mGlobal.MyUser(1))
                oComm.Parameters.AddWithValue("@Time", Now)
                oComm.Parameters.AddWithValue("@ID", ID)

                oComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Creates the tbl_config row for a new configuration. It reads the whole file at FilePath into
    ''' memory and inserts it with the id, product, creating user, time and optional convertRef,
    ''' which defaults to an empty string.
    ''' </summary>
    Public Sub dbConfigInsert(ID As Long, FilePath As String, product As String, Optional convertRef As String = "")
        dbSession()
        Dim Imagedata() As Byte
        ' The file is read before the Try, so a missing or locked file raises an exception to the
        ' caller instead of reaching the message box and shutdown path below.
        Using FS As New FileStream(FilePath, FileMode.Open, FileAccess.Read)
            Using BR As New BinaryReader(FS)
                Imagedata = BR.ReadBytes(FS.Length)
            End Using
        End Using

        Try
            Using dbCon As New SqlConnection(sCon)
                dbCon.Open()
                Using oComm As New SqlCommand("INSERT INTO tbl_config (id, [file], product, status, created_by, created, convertRef) Values (@ID, @File, @Prod, @Stat, @User, @Time, @convertRef)", dbCon)
                    oComm.Parameters.AddWithValue("@ID", ID)
                    ' The file bytes go in as VarBinary with a size equal to their exact length,
                    ' so the whole file is sent as it stands and is not handled as text.
                    oComm.Parameters.Add("@File", SqlDbType.VarBinary, Imagedata.Length).Value = Imagedata
                    oComm.Parameters.AddWithValue("@Prod", product)
                    ' Each new row starts at ConfigStatus.Initiated; later steps move the status
                    ' on through dbConfigUpdateStatusAndReason or dbConfigPriceApprove.
                    oComm.Parameters.AddWithValue("@Stat", ConfigStatus.Initiated)
                    oComm.Parameters.AddWithValue("@User", mGlobal.MyUser(1))
                    oComm.Parameters.AddWithValue("@Time", Now)
                    oComm.Parameters.AddWithValue("@convertRef", convertRef)
                    oComm.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Any database failure during the insert, such as an id that already exists if id is a
            ' key, shows the message, logs it through dbLogError and then End stops the whole
            ' application.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "The program will now close")
            dbLogError(ID, "dbConfigInsert", ex.Message)
            End
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the stored file of an existing row with the current contents of FilePath and stamps
    ''' the change. The file is read fully before the connection opens, so a read failure leaves the
    ''' row unchanged.
    ''' </summary>
    Public Sub dbConfigUpdate(ID As Long, FilePath As String)
        dbSession()
        Dim Imagedata() As Byte
        Using FS As New FileStream(FilePath, FileMode.Open, FileAccess.Read)
            Using BR As New BinaryReader(FS)
                Imagedata = BR.ReadBytes(FS.Length)
            End Using
        End Using

        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("UPDATE tbl_config SET [file] = @File, last_maintained_by = @User, last_maintained = @Time WHERE id = @ID", dbCon)
                oComm.Parameters.Add("@File", SqlDbType.VarBinary, Imagedata.Length).Value = Imagedata
                oComm.Parameters.AddWithValue("@User", mGlobal.MyUser(1))
                oComm.Parameters.AddWithValue("@Time", Now)
                oComm.Parameters.AddWithValue("@ID", ID)
                oComm.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Copies the stored file of one row to PathToNewLocation, overwriting anything already there,
    ''' and can then open it.
    ''' </summary>
    Public Sub dbConfigRead(ID As Long, PathToNewLocation As String, Optional Open As Boolean = False)
        dbSession()
        Dim Imagedata() As Byte = {}
        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("SELECT [file] FROM tbl_config WHERE id = @ID", dbCon)
                oComm.Parameters.AddWithValue("@ID", ID)
                Using myReader As SqlDataReader = oComm.ExecuteReader()
                    If myReader IsNot Nothing Then
                        ' If no row matches the id, or the file column is NULL, GetBytes throws
                        ' and the empty Catch leaves Imagedata as the zero-length array it started
                        ' as, so an empty file is written.
                        Try
                            myReader.Read()
                            ' Calling GetBytes with a Nothing buffer returns the field's full
                            ' length. ReDim takes an upper bound, hence the - 1: a 2048-byte file
                            ' gives ReDim Imagedata(2047), which is 2048 elements, and the next
                            ' call fills them.
                            ReDim Imagedata(myReader.GetBytes(0, 0, Nothing, 0, Int32.MaxValue) - 1)
                            myReader.GetBytes(0, 0, Imagedata, 0, Imagedata.Length)
                        Catch ex As Exception
                        End Try
                    Else
                        Return
                    End If
                End Using
            End Using
        End Using
        ' FileMode.Create truncates an existing file, so older content at that path is replaced
        ' even when Imagedata is empty.
        Using FS As New FileStream(PathToNewLocation, FileMode.Create, FileAccess.Write)
            FS.Write(Imagedata, 0, Imagedata.Length)
        End Using
        ' The path opened is PathToNewLocation with the id and ".xml" added to the end, and is
        ' built separately from the path written above.
        If Open Then openLink(PathToNewLocation & ID & ".xml")
    End Sub


    ''' <summary>
    ''' Saves BOM text as UTF-8 bytes in the varbinary BOM column; dbReadConfigBOM decodes it with
    ''' the same encoding, so the two must stay paired.
    ''' </summary>
    Public Sub dbUpdateConfigBOM(ID As Long, bom As String)
        Dim Imagedata() As Byte = System.Text.Encoding.UTF8.GetBytes(bom)
        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("UPDATE tbl_config SET [BOM] = @File WHERE id = @ID", dbCon)
                oComm.Parameters.Add("@File", SqlDbType.VarBinary, Imagedata.Length).Value = Imagedata
                oComm.Parameters.AddWithValue("@ID", ID)
                oComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Returns the BOM text of one row; a missing row or NULL BOM leaves the buffer empty through
    ''' the swallowed exception and gives back an empty string.
    ''' </summary>
    Public Function dbReadConfigBOM(ID As Long) As String
        Dim Imagedata() As Byte = {}
        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("SELECT [BOM] FROM tbl_config WHERE id = @ID", dbCon)
                oComm.Parameters.AddWithValue("@ID", ID)
                Using myReader As SqlDataReader = oComm.ExecuteReader()
                    If myReader IsNot Nothing Then
                        Try
                            myReader.Read()
                            ReDim Imagedata(myReader.GetBytes(0, 0, Nothing, 0, Int32.MaxValue) - 1)
                            myReader.GetBytes(0, 0, Imagedata, 0, Imagedata.Length)
                        Catch ex As Exception
                        End Try
                    Else
                        Return ""
                    End If
                End Using
            End Using
        End Using
        ' UTF-8 decoding mirrors dbUpdateConfigBOM; decoding with another encoding would corrupt
        ' characters outside ASCII.
        Return System.Text.Encoding.UTF8.GetString(Imagedata, 0, Imagedata.Length)
    End Function

    ''' <summary>
    ''' Saves a picture for the row by writing the bitmap as BMP into memory and storing those bytes
    ''' in the pic column; dbReadConfigImage loads them back.
    ''' </summary>
    Public Sub dbUpdateConfigImage(ID As Long, img As System.Drawing.Bitmap)
        Dim Imagedata() As Byte
        Using ms As New MemoryStream
            img.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
            Imagedata = ms.ToArray
        End Using

        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("UPDATE tbl_config SET [pic] = @File WHERE id = @ID", dbCon)
                oComm.Parameters.Add("@File", SqlDbType.VarBinary, Imagedata.Length).Value = Imagedata
                oComm.Parameters.AddWithValue("@ID", ID)
                oComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Loads the stored picture of one row as a Bitmap, using the same GetBytes sizing and
    ''' empty-on-failure pattern as dbConfigRead.
    ''' </summary>
    Public Function dbReadConfigImage(ID As Long) As System.Drawing.Bitmap
        Dim Imagedata() As Byte = {}
        Using dbCon As New SqlConnection(sCon)
            dbCon.Open()
            Using oComm As New SqlCommand("SELECT [pic] FROM tbl_config WHERE id = @ID", dbCon)
                oComm.Parameters.AddWithValue("@ID", ID)
                Using myReader As SqlDataReader = oComm.ExecuteReader()
                    If myReader IsNot Nothing Then
                        Try
                            myReader.Read()
                            ReDim Imagedata(myReader.GetBytes(0, 0, Nothing, 0, Int32.MaxValue) - 1)
                            myReader.GetBytes(0, 0, Imagedata, 0, Imagedata.Length)
                        Catch ex As Exception
                        End Try
                    Else
                        ' A 1 x 1 bitmap is returned only in the branch where the reader is
                        ' Nothing.
                        Return New System.Drawing.Bitmap(1, 1)
                    End If
                End Using
            End Using
        End Using
        ' Image.FromStream needs its stream to stay open for as long as the image is used.
        Using ms As New MemoryStream(Imagedata)
            Using img As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                ' Copying into a new Bitmap gives the caller an image that no longer depends on
                ' the MemoryStream, which is disposed when the method returns.
                Return New System.Drawing.Bitmap(img)
            End Using
        End Using

    End Function

#End Region

#Region "Reports"

    ''' <summary>
    ''' Doubles each apostrophe so a value can sit inside a quoted SQL literal, for example O'Neil
    ''' becomes O''Neil; Nothing comes back as Nothing.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Lists configurations by creator with status and dates for order_date values between start
    ''' and end. BETWEEN includes both ends, but if order_date holds a time of day, an end value
    ''' without a time compares as midnight and later rows on that day are left out.
    ''' </summary>
    Public Function dbConfigUsageReport(start As String, [end] As String) As String(,)
        ' Upper bounds 1 and -1 give two rows by zero columns; the array returned is whatever str
        ' holds after ReadQuery.
        Dim str(1, -1) As String
        Dim query As String = $"Select created_by, StatusDesc, product, qty, id, [Status Date], order_date
                        FROM view_ConfigReport
                        WHERE ([order_date] Between '{SqlText(start)}' And '{SqlText([end])}') 
                        ORDER BY created_by"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Gives one row per creator: a total count, then one count for each product whose first letter
    ''' is P, D, H, A or G. For example, rows with products starting P, P and D give a count of 3, P
    ''' 2, D 1 and 0 for the rest; products starting with any other letter count only in the total.
    ''' </summary>
    Public Function dbConfigSummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select created_by, COUNT([id]),  
                        SUM( iif( Left([product],1)='P',1 ,0 ) ),
                        SUM( iif( Left([product],1)='D',1 ,0 ) ),
                        SUM( iif( Left([product],1)='H',1 ,0 ) ),
                        SUM( iif( Left([product],1)='A',1 ,0 ) ),
                        SUM( iif( Left([product],1)='G',1 ,0 ) )
                        FROM view_ConfigReport
                        WHERE ([order_date] Between '{SqlText(start)}' And '{SqlText([end])}') 
                        GROUP BY created_by
                        ORDER BY created_by"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Returns every column of view_Quotes created in the range, grouped visually by location and
    ''' then creator; the columns follow the view's definition.
    ''' </summary>
    Public Function dbQuoteReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select * FROM view_Quotes
                        WHERE view_Quotes.created Between '{SqlText(start)}' And '{SqlText([end])}' 
                        ORDER BY view_Quotes.Location, view_Quotes.created_by"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Totals quotes per location. Here the letter columns add qty rather than counting rows, and
    ''' the value column multiplies bomPrice by qty per row: quantities 3 and 1 at BOM prices 10 and
    ''' 20 give a qty total of 4 and a value of 50.
    ''' </summary>
    Public Function dbQuoteSummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select location, SUM([qty]), SUM([bomPrice]*[qty]), 
                        SUM( iif( Left([product],1)='P',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='D',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='H',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='A',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='G',[qty] ,0 ) )
                        FROM view_Quotes
                        WHERE created Between '{SqlText(start)}' And '{SqlText([end])}'  
                        GROUP BY location"
        ReadQuery(query, str)
        Return str
    End Function

    Public Function dbOrderReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        ' Lists configurations ordered in the range whose status is 4, 5 or 7, joined to their
        ' customer by casting the customer text to INT. The INNER JOIN leaves out configs with no
        ' matching customer number, CONVERT style 1 formats dates as mm/dd/yy, order_date appears
        ' both formatted and raw, and the two CASE columns turn 1 into 'Y' and anything else into
        ' blank.
        Dim query As String = $"Select c.created_by, c.id, c.product, c.color, c.glass, c.po_number, cu.customer, c.qty,
                            c.userPrice, CONVERT (varChar, c.order_date, 1), c.order_internal_id, c.qt_so,
                            c.order_date, c.BuildAt, LEFT(c.trackingId, 2), c.Leadtime, c.priority, c.addon, 
                            CONVERT (varChar, c.transfer_date, 1), c.transfer, cu.route, CONVERT (varChar, c.ship_date, 1),c.sb_so,
                            CONVERT (varChar, c.glassprod, 1), c.lites, c.drType, cu.team, c.order_by, c.height,
                            CASE WHEN c.fabstockdoor = 1 THEN 'Y' ELSE '' END, 
                            CASE WHEN c.project = 1 THEN 'Y' ELSE '' END, c.rma, c.norrevo                                                        
                        FROM tbl_config as C
                            INNER JOIN tbl_customers AS cu ON CAST(C.customer AS INT) = cu.number 
                        WHERE C.order_date Between '{SqlText(start)}' And '{SqlText([end])}' 
                            AND (c.status = '4' OR c.status = '5' or c.status = '7' )
                        ORDER BY C.id"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Totals orders per customer from view_Orders with the same qty-by-letter layout as the quote
    ''' summary, valued at userPrice times qty instead of BOM price.
    ''' </summary>
    Public Function dbOrderSummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select view_Orders.Customer, SUM([qty]), SUM([userPrice]*[qty]), 
                        SUM( iif( Left([product],1)='P',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='D',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='H',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='A',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='G',[qty] ,0 ) )
                        FROM view_Orders
                        WHERE view_Orders.order_date Between '{SqlText(start)}' And '{SqlText([end])}' 
                        GROUP BY view_Orders.customer"
        ReadQuery(query, str)
        Return str
    End Function


    ''' <summary>
    ''' Lists orders with status 5 or 7 shipped in the range, sorted by ship date and then customer.
    ''' CONVERT(DATETIME, shipped) raises an error for the whole query if any shipped value cannot
    ''' be read as a date, unlike the TRY_CONVERT in the ETA reports.
    ''' </summary>
    Public Function dbShipReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select Created_by,id,product,drType,color,height,qt_so,sb_so,Customer,po_number,qty,userPrice,order_by,
                        buildAt,ordered,transfer,TranDate,shipDate,route,glassproddate,lites,shipped,  
                        team,project FROM view_Orders
                        WHERE (status ='5' OR status ='7') AND CONVERT(DATETIME,shipped) Between '{SqlText(start)}' And '{SqlText([end])}' 
                        ORDER BY CONVERT(DATETIME,shipped), customer"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Returns full view_Orders rows in the date range that are marked qt_so = 'Y', in id order.
    ''' </summary>
    Public Function dbQuoteToOrderReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select * FROM view_Orders
                        WHERE view_Orders.order_date Between '{SqlText(start)}' And '{SqlText([end])}' AND qt_so='Y' 
                        ORDER BY view_Orders.id"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Per-customer totals for the same qt_so = 'Y' orders as dbQuoteToOrderReport, with the letter
    ''' and value columns laid out as in dbOrderSummaryReport.
    ''' </summary>
    Public Function dbQuoteToOrderSummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select view_Orders.Customer, SUM([qty]), SUM([userPrice]*[qty]), 
                        SUM( iif( Left([product],1)='P',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='D',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='H',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='A',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='G',[qty] ,0 ) )
                        FROM view_Orders
                        WHERE view_Orders.order_date Between '{SqlText(start)}' And '{SqlText([end])}'  AND qt_so='Y' 
                        GROUP BY view_Orders.customer"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Selected columns of orders in the range marked sb_so = 'Y', in id order;
    ''' dbSubmitToOrderSummaryReport totals the same set.
    ''' </summary>
    Public Function dbSubmitToOrderReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select created_by,id,product, color, po_number, customer, qty, userPrice , ordered, order_internal_id, sb_so, order_date FROM view_Orders
                        WHERE view_Orders.order_date Between '{SqlText(start)}' And '{SqlText([end])}' AND sb_so='Y' 
                        ORDER BY view_Orders.id"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Per-customer totals for sb_so = 'Y' orders, with the same column layout as the other order
    ''' summaries.
    ''' </summary>
    Public Function dbSubmitToOrderSummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select view_Orders.Customer, SUM([qty]), SUM([userPrice]*[qty]), 
                        SUM( iif( Left([product],1)='P',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='D',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='H',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='A',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='G',[qty] ,0 ) )
                        FROM view_Orders                        
                        WHERE view_Orders.order_date Between '{SqlText(start)}' And '{SqlText([end])}'  AND sb_so='Y' 
                        GROUP BY view_Orders.customer"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' TRY_CONVERT gives NULL for a shipdate that cannot be read as a date, and NULL never
    ''' satisfies BETWEEN, so such rows are left out without an error. Sorting uses the raw shipdate
    ''' value, not the converted one.
    ''' </summary>
    Public Function dbOrderETAReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select * FROM view_Order_ETA
                        WHERE TRY_CONVERT(DATETIME,view_Order_ETA.shipdate) Between '{SqlText(start)}' And '{SqlText([end])}' 
                        ORDER BY view_Order_ETA.shipdate"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' One row per customer and ship date, with quantity, value and letter totals, ordered by ship
    ''' date and then customer; the date filter drops unreadable ship dates the same way as
    ''' dbOrderETAReport.
    ''' </summary>
    Public Function dbOrderETASummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select view_Orders.Customer, view_Orders.shipdate, SUM([qty]), SUM([userPrice]*[qty]), 
                        SUM( iif( Left([product],1)='P',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='D',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='H',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='A',[qty] ,0 ) ),
                        SUM( iif( Left([product],1)='G',[qty] ,0 ) )
                        FROM view_Orders
                        WHERE TRY_CONVERT(DATETIME,view_Orders.shipdate) Between '{SqlText(start)}' And '{SqlText([end])}' 
                        GROUP BY view_Orders.customer, view_Orders.shipdate
                        ORDER BY view_Orders.shipdate, view_Orders.customer "
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Lists all users by role. The last login shows only when pcid holds a value; an empty or NULL
    ''' pcid gives an empty string in that column.
    ''' </summary>
    Public Function dbUserReport() As String(,)
        Dim str(1, -1) As String
        Dim query As String = "Select roleDesc, user_name, full_name, location, account, customer,
                        IIF(pcid='' or pcid is null,'',last_login)
                        FROM view_UserReport
                        ORDER BY role"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Lists each customer with its address; seq = 1 keeps one address row per customer, and a
    ''' customer with no seq 1 address is left out by the INNER JOIN.
    ''' </summary>
    Public Function dbCustomerReport() As String(,)
        Dim str(1, -1) As String
        Dim query As String = "SELECT number, customer, company, location, team, route, shipping, rtNum, itemize, email, framed, semi, heavy, 
                            addressid, address_line1, address_line2, address_city, address_state, address_zip
                        FROM tbl_Customers INNER JOIN tbl_customer_address ON number = customerid
                        WHERE seq = 1
                        ORDER BY number, seq"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Same customer set and filter as dbCustomerReport, limited to the identifying columns and the
    ''' framed, semi and heavy values.
    ''' </summary>
    Public Function dbCustomerMultReport() As String(,)
        Dim str(1, -1) As String
        Dim query As String = "SELECT number, customer, company, framed, semi, heavy
                        FROM tbl_Customers INNER JOIN tbl_customer_address ON number = customerid
                        WHERE seq = 1
                        ORDER BY number, seq"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Returns the full heavy parts table sorted by item id, with no filter.
    ''' </summary>
    Public Function dbPartMaster() As String(,)
        Dim str(1, -1) As String
        Dim query As String = "SELECT internalID, itemID, description, UOM, Price, groupCode, colorCode
                        FROM tbl_heavy_parts
                        ORDER BY itemid"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Returns every part, description and price from tbl_atlantic_grid, sorted by part.
    ''' </summary>
    Public Function dbGridPrice() As String(,)
        Dim str(1, -1) As String
        Dim query As String = "SELECT part, description, price
                        FROM tbl_atlantic_grid
                        ORDER BY part"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Lists parts whose item id starts with "G-" and whose internalId is not 0, together with
    ''' altUOM, which is the column dbUpdateStockFlags writes.
    ''' </summary>
    Public Function dbStockGlassList() As String(,)
        Dim str(1, -1) As String
        Dim query As String = "Select ItemId, Description, UOM, altUOM
                        FROM tbl_Heavy_Parts
                        WHERE itemId like 'G-%' and internalId <> 0
                        ORDER BY ItemId"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Writes Flags into altUOM for every row whose itemId equals Part. The UPDATE goes through
    ''' ReadQuery like the reports, and str is thrown away; an unknown Part changes nothing.
    ''' </summary>
    Public Sub dbUpdateStockFlags(Part As String, Flags As String)
        Dim str(1, -1) As String
        Dim query As String = $"Update tbl_Heavy_Parts SET altUOM = '{SqlText(Flags)}'
                       WHERE itemId = '{SqlText(Part)}' "
        ReadQuery(query, str)

    End Sub


    ''' <summary>
    ''' CAST(stamp AS DATE) drops the time before the comparison, so an entry at any time on the end
    ''' day is still included; the other log reports use the same rule on their own time columns.
    ''' </summary>
    Public Function dbPrintLog(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select serial, stamp, message
                        FROM tbl_print_log
                        WHERE (CAST(stamp AS DATE) Between '{SqlText(start)}' And '{SqlText([end])}') 
                        ORDER BY stamp"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Error log entries in the range by event time, with user, code and message.
    ''' </summary>
    Public Function dbErrorLog(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select serial, user_name, [event], errCode, errMessage
                        FROM tbl_err_log
                        WHERE (CAST([event] AS DATE) Between '{SqlText(start)}' And '{SqlText([end])}') 
                        ORDER BY [event]"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Every column of the transaction log in the range, ordered by time_stamp; the columns follow
    ''' the table's definition.
    ''' </summary>
    Public Function dbTransLog(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select *
                        FROM tbl_trans_log
                        WHERE (CAST([time_stamp] AS DATE) Between '{SqlText(start)}' And '{SqlText([end])}') 
                        ORDER BY [time_stamp]"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Scan log entries in the range, including the item code and the belrato id, event and rack
    ''' columns.
    ''' </summary>
    Public Function dbScanLog(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select serial, user_name, [time_stamp], item_code, [event], belrato_id, belrato_event, belrato_rack
                        FROM tbl_Scan_log
                        WHERE (CAST([time_stamp] AS DATE) Between '{SqlText(start)}' And '{SqlText([end])}') 
                        ORDER BY [time_stamp]"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Like dbConfigUsageReport but from view_CustConfigReport, sorted by customer and then
    ''' creator, and adding the team column.
    ''' </summary>
    Public Function dbCustConfigUsageReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select customer, created_by, StatusDesc, product, id, [Status Date], order_date, team
                        FROM view_CustConfigReport
                        WHERE ([order_date] Between '{SqlText(start)}' And '{SqlText([end])}') 
                        ORDER BY customer, created_by"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Counts configurations per customer and creator pair, with the same first-letter product
    ''' counts as dbConfigSummaryReport.
    ''' </summary>
    Public Function dbCustConfigSummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select customer, created_by, COUNT([ID]), 
                        SUM( iif( Left([product],1)='P',1 ,0 ) ),
                        SUM( iif( Left([product],1)='D',1 ,0 ) ),
                        SUM( iif( Left([product],1)='H',1 ,0 ) ),
                        SUM( iif( Left([product],1)='A',1 ,0 ) ),
                        SUM( iif( Left([product],1)='G',1 ,0 ) )
                        FROM view_CustConfigReport
                        WHERE ([order_date] Between '{SqlText(start)}' And '{SqlText([end])}') 
                        GROUP BY customer, created_by
                        ORDER BY customer, created_by"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Returns all columns of view_OrderPriceReview for orders dated in the range, in id order.
    ''' </summary>
    Public Function dbOrderPriceVariance(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select * FROM view_OrderPriceReview
                        WHERE order_date Between '{SqlText(start)}' And '{SqlText([end])}' 
                        ORDER BY id"
        ReadQuery(query, str)
        Return str
    End Function


    ''' <summary>
    ''' SumOflites adds lites times qty per row, for example lites 4 with qty 2 plus lites 6 with
    ''' qty 1 gives 14. Only rows at status '4' are counted.
    ''' </summary>
    Public Function dbNorrevoOrderedReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        ' Because WHERE keeps only norrevo = 1 rows, isNORREVO equals the summed qty of each group. HAVING
        ' drops groups whose lites are all NULL.
        Dim query As String = $"SELECT location, customer, custName, Sum(IIf([norrevo]=1,[qty],0)) AS isNORREVO, Sum([lites]*[qty]) AS SumOflites
                        FROM view_config
                        WHERE (((status)='4') AND ((order_date) Between '{SqlText(start)}' And '{SqlText([end])}') AND ((norrevo)=1))
                        GROUP BY customer, custName, location, location
                        HAVING (((Sum(lites)) Is Not Null))
                        ORDER BY location;"
        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Third-party detail lines whose Entered date falls in the range; CONVERT to DATE keeps the
    ''' whole end day, and rows are sorted by vendor, needed date, tracking id and line.
    ''' </summary>
    Public Function db3rdDetailReport(start As String, [end] As String) As String(,)

        Dim str(1, -1) As String
        Dim query As String = $"Select * FROM view_ThirdPartyDetail
                        WHERE CONVERT(DATE, Entered) Between '{SqlText(start)}' And '{SqlText([end])}' 
                        ORDER BY Vendor, Needed, TrackingId, LineNumber"

        ReadQuery(query, str)
        Return str
    End Function

    ''' <summary>
    ''' Same date filter as db3rdDetailReport on the summary view; with no ORDER BY, SQL Server
    ''' returns the rows in no set order.
    ''' </summary>
    Public Function db3rdSummaryReport(start As String, [end] As String) As String(,)
        Dim str(1, -1) As String
        Dim query As String = $"Select * FROM view_ThirdPartySummary
                        WHERE CONVERT(DATE, Entered) Between '{SqlText(start)}' And '{SqlText([end])}' "
        ReadQuery(query, str)
        Return str
    End Function

#End Region

End Module
