' Reads and writes customer records, customer addresses, per-customer stored files and
' configuration markers in SQL Server through the connection string sCon, and keeps each user to a
' single live session. dbLogin writes a fresh random session id and login time to tbl_users and
' keeps the id in SessionID. dbSession re-reads that row before many of the customer reads and
' writes, and it ends the program if another login or a zero id has replaced the session, or if
' the login is more than 12 hours old. Queries built as text go through SqlLiteral and
' SqlIdentifier and then the ReadQuery helpers. Commands that change data mostly use parameterized
' SqlCommands, each on its own short-lived connection.
Partial Module mDataSQL
#Region "SQL Helper Funnction"
    ''' <summary>
    ''' Gives the deployed version when the program runs as a network (ClickOnce) deployment and the
    ''' assembly's ProductVersion otherwise; dbLogin stores the result in tbl_users.version.
    ''' </summary>
    Private Function version() As String
        Try
            If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                Return System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
            Else
                Return Application.ProductVersion.ToString
            End If
        Catch ex As Exception
        End Try
        ' Reached only when the lookup throws; VB converts the Integer 0 to the string "0".
        Return 0
    End Function
    ''' <summary>
    ''' Builds the machine identity stored by dbLogin as domain/machine/user, for example domain
    ''' "CORP", machine "WS01" and user "user1" give "CORP/WS01/user1".
    ''' </summary>
    Private Function setPcID() As String
        Dim user As String = Environment.UserName
        Dim pc As String = Environment.MachineName
        Dim dom As String = Environment.UserDomainName
        Return String.Format("{0}/{1}/{2}", dom, pc, user)
    End Function

    ''' <summary>
    ''' Makes a quoted T-SQL string literal by doubling each single quote, so O'Neil becomes
    ''' 'O''Neil'; Nothing becomes the empty literal ''.
    ''' </summary>
    Private Function SqlLiteral(ByVal value As String) As String
        Return "'" & If(value, "").Replace("'", "''") & "'"
    End Function
    ''' <summary>
    ''' Makes a bracketed T-SQL identifier by doubling each closing bracket, so a]b becomes [a]]b];
    ''' this lets a caller choose a column name for the defaults and existence queries below.
    ''' </summary>
    Private Function SqlIdentifier(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Random.Next excludes its upper bound, so the id is always 1000000 to 9999998 and never 0;
    ''' dbSession can therefore read 0 only as an explicit logout.
    ''' </summary>
    Private Function setSessionId() As Integer
        Dim rndSesh As New Random
        ' The id is kept in SessionID as well as returned, because dbSession compares this copy
        ' with the one in the database.
        SessionID = rndSesh.Next(1000000, 9999999)
        Return SessionID
    End Function
    ''' <summary>
    ''' Claims the session for MyUser(1). Any other client logged in as that user will then find a
    ''' different sessionid on its next dbSession call, and the stored last_login starts the 12-hour
    ''' limit.
    ''' </summary>
    Public Sub dbLogin()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_users SET last_login = @Time, sessionid = @Sesh, pcid = @Pcid, version = @ver WHERE user_name = @User", mycon)
                sqlComm.Parameters.AddWithValue("@Time", Now)
                ' setSessionId runs while the parameter is built, so SessionID already holds the
                ' new value when the UPDATE is sent.
                sqlComm.Parameters.AddWithValue("@Sesh", setSessionId)
                sqlComm.Parameters.AddWithValue("@Pcid", setPcID)
                sqlComm.Parameters.AddWithValue("@ver", version)
                sqlComm.Parameters.AddWithValue("@User", MyUser(1))
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Clears a user's session by setting sessionid to 0, which dbSession on that user's client
    ''' reports as an administrator logout. An empty or omitted user means the current user.
    ''' </summary>
    Public Sub dbLogout(Optional ByVal user As String = "")
        If user = "" Then
            user = MyUser(1)
        End If
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_users SET sessionid = @Sesh WHERE user_name = @User", mycon)
                sqlComm.Parameters.AddWithValue("@Sesh", 0)
                sqlComm.Parameters.AddWithValue("@User", user)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Checks the current session against tbl_users and ends the process with End if it is no
    ''' longer valid; many customer methods call it first, so a stale client stops before it reads
    ''' or writes.
    ''' </summary>
    Public Sub dbSession()
        Dim Psesh(-1) As String, newCon As String, olDate As Date
        ' The row is read into a one-dimensional array indexed by column in SELECT order: 0 is
        ' sessionid and 1 is last_login.
        newCon = String.Format("SELECT sessionid, last_login FROM tbl_users WHERE user_name = {0} ", SqlLiteral(MyUser(1)))
        ReadQuery_R(newCon, Psesh)
        ' A mismatch means someone else changed the stored id. This client does not call dbLogout
        ' here, so the id that replaced it stays in place for the newer login.
        If SessionID <> CInt(Psesh(0)) Then
            ' A stored 0 comes from dbLogout, which is never this client's own id because
            ' setSessionId cannot produce 0.
            If CInt(Psesh(0)) = 0 Then
                MsgBox(String.Format("Your session has been terminated by an Administrator.{0}", vbCrLf) &
                       String.Format("Admin logout is often related to a critical update.{0}", vbCrLf) &
                       "The program will now close!", MsgBoxStyle.Critical, "Session Terminated")
            Else
                MsgBox(String.Format("Your session has been terminated by another login.{0}", vbCrLf) &
                     "The program will now close!", MsgBoxStyle.Critical, "Session Terminated")
            End If
            End
        End If
        ' last_login is written only by dbLogin, so the span measures time since login, not time
        ' since last activity.
        olDate = CDate(Psesh(1))
        Dim span As TimeSpan = Date.Now.Subtract(olDate)
        ' For example, a login at 08:00 checked at 20:30 gives 12.5 hours, which passes this test,
        ' so the session is cleared and the program closes.
        If span.TotalHours > 12 Then
            MsgBox(String.Format("Your session has been terminated for inactivity.{0}", vbCrLf) &
               "The program will now close!", MsgBoxStyle.Critical, "Session Terminated")
            ' Unlike the mismatch case, this session is still the stored one, so it is reset to 0
            ' before End stops the process.
            dbLogout()
            End
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Returns every row of tbl_heavy_parts as a two-dimensional string array, in whatever order
    ''' the server returns.
    ''' </summary>
    Public Function dbNS_Parts() As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        newCon = "SELECT * FROM tbl_heavy_parts "
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    Public Function dbHinges() As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        newCon = "SELECT * FROM tbl_hinges ORDER BY prefix"
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    Public Function dbPickList_Parts() As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        ' The constant '0' adds a third column holding "0" to each row, next to itemid and
        ' description, limited to rows whose altUom is 'H'.
        newCon = "SELECT itemid, description,'0' FROM tbl_heavy_parts WHERE altUom = 'H' "
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    Public Function dbAtlanticGrid() As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        newCon = "SELECT * FROM tbl_atlantic_grid ORDER BY part"
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Returns True only for the customer number "2551", compared as an exact string, so " 2551" or
    ''' "02551" give False.
    ''' </summary>
    Public Function NoJobsiteDeliveryCharge(ByVal custNumber As String) As Boolean
        If custNumber = "2551" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Checks the session, then returns all customers with a number greater than zero, which leaves
    ''' out any rows numbered zero or below.
    ''' </summary>
    Public Function dbCustomers() As String(,)
        dbSession()
        Dim outArray(-1, -1) As String, newCon As String
        newCon = "SELECT * FROM tbl_customers WHERE number > 0 "
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Checks the session, then returns the single customer row for ID as a one-dimensional array
    ''' of its columns.
    ''' </summary>
    Public Function dbCustomer(ByVal ID As String) As String()
        dbSession()
        Dim outArray(-1) As String, newCon As String
        newCon = String.Format("SELECT * FROM tbl_customers WHERE number = {0} ", SqlLiteral(ID))
        ReadQuery_R(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Returns the customer column for ID. The result starts as "", so a caller gets "" unless the
    ''' query helper stores a value.
    ''' </summary>
    Public Function dbCustomerName(ByVal ID As String) As String
        Dim outArray As String = "", newCon As String
        newCon = String.Format("SELECT customer FROM tbl_customers WHERE number = {0} ", SqlLiteral(ID))
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    Public Function dbCustomerTeam(ByVal ID As String) As String
        Dim outArray As String = "", newCon As String
        newCon = String.Format("SELECT team FROM tbl_customers WHERE number = {0} ", SqlLiteral(ID))
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Returns the numbers of all customers that have a non-NULL value in the column named by
    ''' product, read as one column.
    ''' </summary>
    Public Function dbCustomerHasDefault(ByVal product As String) As String()
        Dim outArray(-1) As String, newCon As String
        ' The column name cannot be a parameter, so it is bracketed by SqlIdentifier instead.
        newCon = String.Format("SELECT number FROM tbl_customers WHERE {0} IS NOT NULL", SqlIdentifier(product))
        ReadQuery_C(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Tells whether one customer has a non-NULL value in the product column;
    ''' dbDeleteCustomerDefault makes this False again by setting the column to NULL.
    ''' </summary>
    Public Function dbCustomerHasDefault(ByVal ID As String, ByVal product As String) As Boolean
        Dim outArray As String = "", newCon As String
        newCon = String.Format("SELECT customer FROM tbl_customers WHERE number = {0} AND {1} IS NOT NULL", SqlLiteral(ID), SqlIdentifier(product))
        ReadQuery(newCon, outArray)
        ' True only when the query left a non-empty customer name in outArray, so a matching row
        ' with an empty name also gives False.
        Return outArray <> ""
    End Function
    ''' <summary>
    ''' Copies the bytes stored in the customer's Series column to a file at PathToNewLocation and,
    ''' when Open is True, opens that file with openLink; dbUpdateCustomerDefault is the method that
    ''' stores the bytes.
    ''' </summary>
    Public Sub dbReadCustomerDefault(ByVal custNumb As String, ByVal Series As String, ByVal PathToNewLocation As String, Optional ByVal Open As Boolean = False)
        Dim fileData As Byte() = New Byte(-1) {}
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using command As New SqlClient.SqlCommand(String.Format("SELECT {0} FROM tbl_customers WHERE number = @custNumb", SqlIdentifier(Series)), mycon)
                command.Parameters.AddWithValue("@custNumb", custNumb)
                Using reader As SqlClient.SqlDataReader = command.ExecuteReader()
                    ' With a null reader the method returns at once and writes no file.
                    If reader IsNot Nothing Then
                        Try
                            reader.Read()
                            ' Calling GetBytes with a Nothing buffer returns the field length; for
                            ' example, 2048 gives an array indexed 0 to 2047. If there is no row
                            ' or the column is NULL, the notice is shown when opening was asked
                            ' for; otherwise an empty file still replaces any file at the path.
                            fileData = New Byte(CInt(reader.GetBytes(0, 0, Nothing, 0, Integer.MaxValue) - 1)) {}
                            reader.GetBytes(0, 0, fileData, 0, fileData.Length)
                        Catch ex As Exception
                            If Open Then
                                MsgBox("Defaults not set yet!")
                                Exit Sub
                            End If
                        End Try
                    Else
                        Exit Sub
                    End If
                End Using
            End Using
        End Using
        ' FileMode.Create makes the file or truncates an existing one before fileData is written.
        Using fs As New System.IO.FileStream(PathToNewLocation, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            fs.Write(fileData, 0, fileData.Length)
        End Using
        Try
            ' Here the message appears when Process.Start throws, for example when no program is
            ' associated with the file type.
            If Open Then openLink(PathToNewLocation)
        Catch ex As Exception
            MsgBox("Defaults not set yet!")
        End Try
    End Sub
    ''' <summary>
    ''' Stores the whole file at FilePath in the customer's series column, replacing any earlier
    ''' content; dbReadCustomerDefault reads it back.
    ''' </summary>
    Public Sub dbUpdateCustomerDefault(ByVal custNumb As String, ByVal series As String, ByVal FilePath As String)
        Dim fileData As Byte() = New Byte(-1) {}
        Using fs As New System.IO.FileStream(FilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Using br As New System.IO.BinaryReader(fs)
                ' CInt(fs.Length) throws an OverflowException for a file longer than
                ' Integer.MaxValue bytes, so the method only handles files up to that size.
                fileData = br.ReadBytes(CInt(fs.Length))
            End Using
        End Using
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()

            Using sqlComm As New SqlClient.SqlCommand(String.Format("UPDATE tbl_customers SET {0} = @File ", SqlIdentifier(series)) &
                                                      "WHERE number = @custNumb", mycon)
                ' The parameter is typed VarBinary with the exact byte count so the server
                ' receives the bytes unchanged; an empty file gives a zero-length value, not NULL.
                sqlComm.Parameters.Add("@File", SqlDbType.VarBinary, fileData.Length).Value = fileData
                sqlComm.Parameters.AddWithValue("@custNumb", custNumb)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Sets the series column to NULL for one customer, after which dbCustomerHasDefault reports no
    ''' default for it.
    ''' </summary>
    Public Sub dbDeleteCustomerDefault(ByVal custNumb As String, ByVal series As String)
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()

            Using sqlComm As New SqlClient.SqlCommand(String.Format("UPDATE tbl_customers SET {0} = null ", SqlIdentifier(series)) &
                                                      "WHERE number = @custNumb", mycon)
                sqlComm.Parameters.AddWithValue("@custNumb", custNumb)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns the address with seq = 1 for a customer; dbUpdateCustomerDefaultAddress uses the
    ''' same seq = 1 rule.
    ''' </summary>
    Public Function dbCustDefaultAddress(ByVal CustID As String) As String()
        Dim outArray(-1) As String, newCon As String
        newCon = String.Format("SELECT * FROM tbl_customer_address WHERE customerID = {0} AND seq = 1 ", SqlLiteral(CustID))
        ReadQuery_R(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Returns all addresses of a customer as rows ordered by seq, so the seq = 1 address comes
    ''' before higher sequences.
    ''' </summary>
    Public Function dbCustAddress(ByVal CustID As String) As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        newCon = String.Format("SELECT * FROM tbl_customer_address WHERE customerID =  {0}  ORDER By seq", SqlLiteral(CustID))
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Returns one address row chosen by both customer and addressID.
    ''' </summary>
    Public Function dbCustAddress(ByVal CustID As String, ByVal addrID As String) As String()
        Dim outArray(-1) As String, newCon As String
        newCon = String.Format("SELECT * FROM tbl_customer_address WHERE customerID =  {0}  AND addressId = {1} ", SqlLiteral(CustID), SqlLiteral(addrID))
        ReadQuery_R(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Inserts a customer from a positional array. val must have at least 22 elements (indexes 0 to
    ''' 21); indexes 5, 11, 12, 14 and 19 are ignored, and every used element must be non-null
    ''' because Trim is called on it.
    ''' </summary>
    Public Sub dbInsertCustomer(ByVal val As String())
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("INSERT INTO tbl_customers (number, customer, company, location, route, 
                                                                             contact, email, framed, semi, heavy, team, shipping, village, rtNum, terms, surcharge, agm) Values (@number, @customer, @company, @location, @route,
                                                                             @contact, @email, @framed, @semi, @heavy, @team, @ship, @vill, @rtNum, @terms, @surcharge, @agm)", mycon)
                ' The number, customer, company and route columns are trimmed, and the last three
                ' are uppercased; the other text columns keep their case.
                sqlComm.Parameters.AddWithValue("@number", val(0).Trim)
                sqlComm.Parameters.AddWithValue("@customer", val(1).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@company", val(2).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@location", val(3).Trim)
                sqlComm.Parameters.AddWithValue("@route", val(4).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@contact", val(6).Trim)
                sqlComm.Parameters.AddWithValue("@email", val(7).Trim)
                sqlComm.Parameters.AddWithValue("@framed", val(8).Trim)
                sqlComm.Parameters.AddWithValue("@semi", val(9).Trim)
                sqlComm.Parameters.AddWithValue("@heavy", val(10).Trim)
                sqlComm.Parameters.AddWithValue("@team", val(13).Trim)
                sqlComm.Parameters.AddWithValue("@ship", val(15).Trim)
                sqlComm.Parameters.AddWithValue("@vill", val(16).Trim)
                ' Parameters are matched by name, so adding @agm before @rtNum does not change
                ' which column gets which value.
                sqlComm.Parameters.AddWithValue("@agm", val(21).Trim)
                sqlComm.Parameters.AddWithValue("@rtNum", val(17).Trim)
                sqlComm.Parameters.AddWithValue("@terms", val(18).Trim)
                sqlComm.Parameters.AddWithValue("@surcharge", val(20).Trim)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Inserts an address from a positional array of at least 9 elements; index 5 is skipped, and
    ''' index 8 is the zip code.
    ''' </summary>
    Public Sub dbInsertCustomerAddress(ByVal val As String())
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("INSERT INTO tbl_customer_address (customerID, addressID, seq, address_line1, 
                                                                                    address_line2, address_city, address_state, address_zip) Values (@customerID, @addressID, @seq, @address_line1, 
                                                                                    @address_line2, @address_city, @address_state, @address_zip)", mycon)

                ' Each value is trimmed, and seq, both address lines, city and state are
                ' uppercased, so stored addresses compare case-insensitively with later uppercased
                ' updates.
                sqlComm.Parameters.AddWithValue("@customerID", val(0).Trim)
                sqlComm.Parameters.AddWithValue("@addressID", val(1).Trim)
                sqlComm.Parameters.AddWithValue("@seq", val(2).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_line1", val(3).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_line2", val(4).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_city", val(6).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_state", val(7).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_zip", val(8).Trim)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Updates a customer from an array with the same layout as dbInsertCustomer; val(0) is only
    ''' the key and is not changed.
    ''' </summary>
    Public Sub dbUpdateCustomer(ByVal val As String())
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_customers SET customer = @customer, company = @company, location = @location, 
                                                                           route = @route, contact = @contact, 
                                                                           email = @email, framed = @framed, semi = @semi, 
                                                                           heavy = @heavy, team = @team, shipping = @ship,      
                                                                           village = @vill, agm = @agm, rtNum = @rtNum, terms = @terms, surcharge = @surcharge                                      
                                              WHERE number = @number", mycon)
                ' A number with no matching row makes the UPDATE affect nothing, and no error is
                ' raised.
                sqlComm.Parameters.AddWithValue("@number", val(0).Trim)
                sqlComm.Parameters.AddWithValue("@customer", val(1).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@company", val(2).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@location", val(3).Trim)
                sqlComm.Parameters.AddWithValue("@route", val(4).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@contact", val(6).Trim)
                sqlComm.Parameters.AddWithValue("@email", val(7).Trim)
                sqlComm.Parameters.AddWithValue("@framed", val(8).Trim)
                sqlComm.Parameters.AddWithValue("@semi", val(9).Trim)
                sqlComm.Parameters.AddWithValue("@heavy", val(10).Trim)
                sqlComm.Parameters.AddWithValue("@team", val(13).Trim)
                sqlComm.Parameters.AddWithValue("@ship", val(15).Trim)
                sqlComm.Parameters.AddWithValue("@vill", val(16).Trim)
                sqlComm.Parameters.AddWithValue("@agm", val(21).Trim)
                sqlComm.Parameters.AddWithValue("@rtNum", val(17).Trim)
                sqlComm.Parameters.AddWithValue("@terms", val(18).Trim)
                sqlComm.Parameters.AddWithValue("@surcharge", val(20).Trim)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Updates one address from an array with the dbInsertCustomerAddress layout. The row is found
    ''' by customerID and seq, so addressID is one of the values written, not part of the key.
    ''' </summary>
    Public Sub dbUpdateCustomerAddress(ByVal val As String())
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_customer_address SET addressID = @addressID, address_line1 = @address_line1, 
                                                                                  address_line2 = @address_line2, address_city = @address_city, 
                                                                                  address_state = @address_state, address_zip = @address_zip                                        
                                              WHERE customerID = @customerID AND seq = @seq ", mycon)
                ' seq is uppercased here in the same way as on insert, so a seq value matches the
                ' form it was stored in.
                sqlComm.Parameters.AddWithValue("@customerID", val(0).Trim)
                sqlComm.Parameters.AddWithValue("@addressID", val(1).Trim)
                sqlComm.Parameters.AddWithValue("@seq", val(2).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_line1", val(3).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_line2", val(4).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_city", val(6).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_state", val(7).Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_zip", val(8).Trim)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Rewrites the seq = 1 address of a customer from an nsAdr value; no other sequences are
    ''' touched.
    ''' </summary>
    Public Sub dbUpdateCustomerDefaultAddress(ByVal cust As String, ByVal addr As NsCust.nsAdr)
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            ' An address with seq 1 must already exist, because this is an UPDATE and not an
            ' insert.
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_customer_address SET addressID = @addressID, address_line1 = @address_line1, 
                                                                                  address_line2 = @address_line2, address_city = @address_city, 
                                                                                  address_state = @address_state, address_zip = @address_zip                                        
                                              WHERE customerID = @customerID AND seq = 1 ", mycon)
                sqlComm.Parameters.AddWithValue("@customerID", cust.Trim)
                sqlComm.Parameters.AddWithValue("@addressID", addr.nsID.Trim)
                sqlComm.Parameters.AddWithValue("@address_line1", addr.addr1.Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_line2", addr.addr2.Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_city", addr.city.Trim.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_state", addr.st.ToUpper)
                sqlComm.Parameters.AddWithValue("@address_zip", addr.zip.Trim)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Writes shipping, route, rtNum, terms and surcharge from an NsCust object, keyed by
    ''' cust.nsid. Unlike the array overload, it does not call dbSession first.
    ''' </summary>
    Public Sub dbUpdateCustomer(ByVal cust As NsCust)
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_customers SET shipping = @ship, route = @route, rtNum = @rtNum, 
                                                                    terms = @terms, surcharge = @surcharge           
                                              WHERE number = @number", mycon)
                sqlComm.Parameters.AddWithValue("@number", cust.nsid)
                sqlComm.Parameters.AddWithValue("@route", cust.shipDays)
                sqlComm.Parameters.AddWithValue("@ship", cust.route)
                sqlComm.Parameters.AddWithValue("@rtNum", cust.rtNum)
                sqlComm.Parameters.AddWithValue("@terms", cust.terms)
                sqlComm.Parameters.AddWithValue("@surcharge", cust.surcharge)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Writes the three multiplier columns from NsCust: mAtl goes to framed, mGul to semi and mPac
    ''' to heavy. It also runs without a session check.
    ''' </summary>
    Public Sub dbUpdateCustomerMultipliers(ByVal cust As NsCust)
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_customers SET  framed = @framed, semi = @semi, heavy = @heavy          
                                              WHERE number = @number", mycon)
                sqlComm.Parameters.AddWithValue("@number", cust.nsid)
                sqlComm.Parameters.AddWithValue("@framed", cust.mAtl)
                sqlComm.Parameters.AddWithValue("@semi", cust.mGul)
                sqlComm.Parameters.AddWithValue("@heavy", cust.mPac)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Deletes only the tbl_customers row; the customer's addresses are removed by
    ''' dbDeleteCustomerAddress(vals).
    ''' </summary>
    Public Sub dbDeleteCustomer(ByVal vals As String)
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("DELETE FROM tbl_customers                                            
                                              WHERE number = @number", mycon)
                sqlComm.Parameters.AddWithValue("@number", vals)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Deletes every address of the customer, whatever its seq.
    ''' </summary>
    Public Sub dbDeleteCustomerAddress(ByVal vals As String)
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("DELETE FROM tbl_customer_address                                       
                                              WHERE customerID = @customerID ", mycon)
                sqlComm.Parameters.AddWithValue("@customerID", vals)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Deletes one address, matched on both customer and addressID.
    ''' </summary>
    Public Sub dbDeleteCustomerAddress(ByVal custID As String, ByVal addrID As String)
        dbSession()
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("DELETE FROM tbl_customer_address                                       
                                              WHERE customerID = @customerID AND
                                                    addressID = @addressID ", mycon)
                sqlComm.Parameters.AddWithValue("@customerID", custID)
                sqlComm.Parameters.AddWithValue("@addressID", addrID)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns all customer price rows, ordered by customer and then by part.
    ''' </summary>
    Public Function dbCustPrice() As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        newCon = "SELECT * FROM tbl_customer_price ORDER By customer, part"
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Sets newAccount to 0 for the customer; repeating the call leaves the same result.
    ''' </summary>
    Public Sub dbUpdateCustomer_FirstOrder(ByVal CustID As String)
        Using mycon As New SqlClient.SqlConnection(sCon)
            mycon.Open()
            Using sqlComm As New SqlClient.SqlCommand("UPDATE tbl_customers SET newAccount = 0 WHERE number = @number ", mycon)
                sqlComm.Parameters.AddWithValue("@number", CustID)
                sqlComm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Turns a ConfigStatus into its display label; values not listed fall through to "undefined".
    ''' </summary>
    Public Function Status_toString(ByVal val As ConfigStatus, ByVal blt As String) As String
        If val = ConfigStatus.undefined Then
            Return "undefined"
        ElseIf val = ConfigStatus.Initiated Then
            Return "Initiated"
        ElseIf val = ConfigStatus.Submitted Then
            Return "Submitted"
        ElseIf val = ConfigStatus.Cancelled Then
            Return "Cancelled"
        ElseIf val = ConfigStatus.Ordered And blt = "" Then
            Return "Ordered"
        ElseIf val = ConfigStatus.Ordered And blt <> "" Then
            Return blt
        ElseIf val = ConfigStatus.Shipped Then
            Return "Shipped"
        ElseIf val = ConfigStatus.Deleted Then
            Return "Deleted"
        ElseIf val = ConfigStatus.Delivered Then
            Return "Delivered"
        ElseIf val = ConfigStatus.priceRequest Then
            Return "Approve $$"
        ElseIf val = ConfigStatus.priceApprove Then
            Return "$$ Approved"
        ElseIf val = ConfigStatus.Quoted Then
            Return "Quoted"
        ElseIf val = ConfigStatus.Converted Then
            Return "Converted"
        ElseIf val = ConfigStatus.CancelledAfterOrder Then
            Return "Cancelled after Ordered"
        Else
            Return "undefined"
        End If
    End Function
    ''' <summary>
    ''' Reverses Status_toString with exact, case-sensitive matches. "Built" and "In Progress" both
    ''' map to Ordered, and any unknown text maps to undefined.
    ''' </summary>
    Public Function Status_toStatus(ByVal val As String) As ConfigStatus
        If val = "Initiated" Then
            Return ConfigStatus.Initiated
        ElseIf val = "Submitted" Then
            Return ConfigStatus.Submitted
        ElseIf val = "Cancelled" Then
            Return ConfigStatus.Cancelled
        ElseIf val = "Ordered" Then
            Return ConfigStatus.Ordered
        ElseIf val = "Built" Then
            Return ConfigStatus.Ordered
        ElseIf val = "In Progress" Then
            Return ConfigStatus.Ordered
        ElseIf val = "Shipped" Then
            Return ConfigStatus.Shipped
        ElseIf val = "Deleted" Then
            Return ConfigStatus.Deleted
        ElseIf val = "Delivered" Then
            Return ConfigStatus.Delivered
        ElseIf val = "Approve $$" Then
            Return ConfigStatus.priceRequest
        ElseIf val = "$$ Approved" Then
            Return ConfigStatus.priceApprove
        ElseIf val = "Quoted" Then
            Return ConfigStatus.Quoted
        ElseIf val = "Converted" Then
            Return ConfigStatus.Converted
        ElseIf val = "Cancelled after Ordered" Then
            Return ConfigStatus.CancelledAfterOrder
        Else
            Return ConfigStatus.undefined
        End If
    End Function
    ''' <summary>
    ''' The production role can never submit. Otherwise only MyOrder(2) values 1, 2, 9 and 10 allow
    ''' it, and every other value reaches End Function and returns the Boolean default False.
    ''' </summary>
    Public Function OK_toSubmit() As Boolean
        If RoleIsProduction() Then
            Return False
        ElseIf MyOrder(2) = 1 Then
            Return True
        ElseIf MyOrder(2) = 2 Then
            Return True
        ElseIf MyOrder(2) = 9 Then
            Return True
        ElseIf MyOrder(2) = 10 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' True for MyOrder(2) values 4, 5 and 7; any other value returns the default False.
    ''' </summary>
    Public Function Ordered_Status() As Boolean
        If MyOrder(2) = 4 Then
            Return True
        ElseIf MyOrder(2) = 5 Then
            Return True
        ElseIf MyOrder(2) = 7 Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Makes config id the active one for the current user, with two text UPDATE statements sent
    ''' through ReadQuery; outArray receives no result that is used.
    ''' </summary>
    Public Sub dbConfigActive(ByVal id As Integer)
        Dim mGlobal_User = MyUser(1)
        Dim outArray As String = ""
        ' The user's name is first cleared from every row that holds it, so after the second step
        ' only the row id carries it. In the reverse order, the newly set row would be cleared as
        ' well.
        Dim newCon As String = String.Format("UPDATE tbl_config SET active = '' WHERE active = {0} ", SqlLiteral(mGlobal_User))
        ReadQuery(newCon, outArray)
        ' id is an Integer, so it goes into the text unquoted; only the user name needs
        ' SqlLiteral.
        newCon = String.Format("UPDATE tbl_config SET active = {0} WHERE id = {1} ", SqlLiteral(mGlobal_User), id)
        ReadQuery(newCon, outArray)
    End Sub
    ''' <summary>
    ''' Clears the active marker from one config row, whichever user held it.
    ''' </summary>
    Public Sub dbConfigInactive(ByVal id As Integer)
        Dim outArray As String = ""
        Dim newCon As String = String.Format("UPDATE tbl_config SET active = '' WHERE id = {0} ", id)
        ReadQuery(newCon, outArray)
    End Sub
    ''' <summary>
    ''' Sets holdSubmit on one config row to value, quoted by SqlLiteral.
    ''' </summary>
    Public Sub dbSubmitHold(ByVal id As Integer, ByVal value As String)
        Dim outArray As String = ""
        Dim newCon As String = String.Format("UPDATE tbl_config SET holdSubmit = {0} WHERE id = {1} ", SqlLiteral(value), id)
        ReadQuery(newCon, outArray)
    End Sub
#Region "Inventory Checkin"
    ''' <summary>
    ''' Finds the logi_config rows whose id equals serial, limited to status '4', and returns them
    ''' as a two-dimensional array.
    ''' </summary>
    Public Function dbConfigSerial(ByVal serial As String) As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        newCon = String.Format("SELECT *  FROM logi_config 
                    WHERE status = '4' AND id = {0} ", SqlLiteral(serial))
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
    ''' <summary>
    ''' Works like dbConfigSerial but matches on trackingid, again only for status '4'.
    ''' </summary>
    Public Function dbConfigTID(ByVal tid As String) As String(,)
        Dim outArray(-1, -1) As String, newCon As String
        newCon = String.Format("SELECT * FROM logi_config  
                    WHERE status = '4' AND trackingid = {0} ", SqlLiteral(tid))
        ReadQuery(newCon, outArray)
        Return outArray
    End Function
#End Region

End Module
