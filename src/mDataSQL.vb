Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Module mDataSQL
    Private Con As SqlConnection
    Private Cmd As SqlCommand
    Private Adp As SqlDataAdapter
    ''' <summary>
    ''' When no database name is passed to sCon, this flag picks the development instance instead of
    ''' the default one. It also enables four extra accounts in ProgrammerMe and Programmer.
    ''' </summary>
    Public Dev As Boolean = False
    Public DevColor As Color = Color.PeachPuff
    ''' <summary>
    ''' Read once, when the module is first used, from the sqlServer app setting. It is the host
    ''' part of every connection string and the target of the ping and TCP checks in testCon.
    ''' </summary>
    Private serverIP As String = System.Configuration.ConfigurationManager.AppSettings("sqlServer")

    ''' <summary>
    ''' Builds the connection string from a server part and a credentials part. With database left
    ''' as Nothing, Dev decides the instance. With a name given, only the exact text "Development"
    ''' selects the dev instance and any other text selects the default one. For example, with Dev
    ''' True, sCon() yields server=&lt;ip&gt;\QE_CREATOR_DEV, 48030; Connection Timeout = 80;
    ''' uid=...; pwd=...; database=qe_creator.
    ''' </summary>
    Private Function sCon(Optional ByVal database As String = Nothing) As String
        ' SqlClient reads Connection Timeout in seconds, so opening a connection may block for up
        ' to 80 seconds before failing.
        Dim myTimeOut As String = "Connection Timeout = 80;"
        Dim CS = String.Format("server={0}\QE_CREATOR, 1433; {1} ", serverIP, myTimeOut)
        ' The If operator takes Dev only when database is Nothing, so an explicit name always
        ' overrides the module flag.
        If If(database Is Nothing, Dev, database = "Development") Then CS = String.Format("server={0}\QE_CREATOR_DEV, 48030; {1} ", serverIP, myTimeOut)
        ' Both instances use the same database name and the same credentials from app settings;
        ' only the instance name and port differ.
        Dim CE = String.Format("uid={0}; pwd={1}; database=qe_creator", System.Configuration.ConfigurationManager.AppSettings("sqlUser"), System.Configuration.ConfigurationManager.AppSettings("sqlPassword"))
        Return String.Format("{0}{1}", CS, CE)
    End Function

    ''' <summary>
    ''' Runs three separate checks (ping, raw TCP port, SQL login) and reports each in its own
    ''' message box. A failed step does not stop the later ones, so the user always sees all three
    ''' results.
    ''' </summary>
    Public Sub testCon(ByVal database As String)

        ' Mirrors the port choice in sCon: 48030 only for the exact name "Development", 1433 for
        ' anything else.
        Dim port As Integer = IIf(database = "Development", 48030, 1433)
        ' The ping goes to the bare host, so a success says nothing about whether the SQL instance
        ' or its port is reachable.
        If My.Computer.Network.Ping(serverIP) Then
            MessageBox.Show((database & ", Ping request successful"), database)
        Else
            MessageBox.Show((database & ", Ping request timed out"), database)
        End If

        'use port
        Try

            ' The TcpClient constructor connects synchronously. Any failure, whether refused,
            ' unreachable or timed out, lands in the Catch and is reported as timed out.
            Dim tcpPort As New System.Net.Sockets.TcpClient(serverIP, port)
            MessageBox.Show((database & ", Port communication successful"), database)
            tcpPort.Close()

        Catch ex As Exception
            MessageBox.Show((database & ", Port communication timed out"), database)
        End Try
        'Try Connection

        Try
            ' Because database is passed to sCon, this test ignores Dev and checks the instance
            ' named by the argument.
            Using Con As SqlConnection = New SqlConnection(sCon(database))
                Con.Open()
                MessageBox.Show((database & ", DB Connection established"), database)
            End Using
        Catch ex As Exception
            ' Unlike the earlier steps, the raw exception text is shown without the database
            ' label.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


#Region " Query Methods "

    ''' <summary>
    ''' Runs arbitrary SQL text on a new connection and copies every row into a rows-by-columns
    ''' string array through LoadArray. Errors are shown in a message box. If the failure happens
    ''' before LoadArray, mArray keeps whatever the caller passed in.
    ''' </summary>
    Public Sub ReadQuery(ByVal cmd As String, ByRef mArray(,) As String)
        Using dt As New DataTable
            Using Con As SqlConnection = New SqlConnection(sCon())
                Using sqlCmd As SqlCommand = New SqlCommand(cmd, Con)
                    Using Adp As SqlDataAdapter = New SqlDataAdapter(sqlCmd)
                        Try
                            Con.Open()
                            Adp.Fill(dt)
                            LoadArray(dt, mArray)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End Using
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Sizes the array to exactly rows by columns, so three rows of two columns give MyArray(2, 1).
    ''' With zero rows the first dimension is empty, which makes GetLength(0) = 0. Every cell is
    ''' ToString and Trim, so a database NULL (DBNull) becomes "".
    ''' </summary>
    Private Sub LoadArray(ByRef dt As DataTable, ByRef MyArray(,) As String)
        Try
            MyArray = Nothing
            ReDim MyArray(dt.Rows.Count - 1, dt.Columns.Count - 1)

            If dt.Rows.Count > 0 Then
                For r As Integer = 0 To dt.Rows.Count - 1
                    For c = 0 To dt.Columns.Count - 1
                        MyArray(r, c) = dt.Rows(r)(c).ToString().Trim
                    Next
                Next
            End If
        Catch ex As Exception
            ' On any error the caller gets an array whose two dimensions both have length zero,
            ' never Nothing.
            ReDim MyArray(-1, -1)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the two-dimensional ReadQuery, but only the first row is kept, through
    ''' LoadArray_R.
    ''' </summary>
    Public Sub ReadQuery_R(ByVal cmd As String, ByRef mArray() As String)
        Using dt As New DataTable
            Using Con As SqlConnection = New SqlConnection(sCon())
                Using sqlCmd As SqlCommand = New SqlCommand(cmd, Con)
                    Using Adp As SqlDataAdapter = New SqlDataAdapter(sqlCmd)
                        Try
                            Con.Open()
                            Adp.Fill(dt)
                            LoadArray_R(dt, mArray)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End Using
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The array is sized by column count even when there are no rows. A query with two columns and
    ''' no match therefore leaves {Nothing, Nothing}, not an empty array, so callers must test
    ''' elements rather than Length.
    ''' </summary>
    Private Sub LoadArray_R(ByRef dt As DataTable, ByRef MyArray() As String)
        Try
            MyArray = Nothing
            ReDim MyArray(dt.Columns.Count - 1)

            If dt.Rows.Count > 0 Then
                For c = 0 To dt.Columns.Count - 1
                    MyArray(c) = dt.Rows(0)(c).ToString().Trim

                Next
            End If
        Catch ex As Exception
            ReDim MyArray(-1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of every row. Unlike ReadQuery, any exception is discarded without
    ''' a message.
    ''' </summary>
    Public Sub ReadQuery_C(ByVal cmd As String, ByRef mArray() As String)
        Using dt As New DataTable
            Using Con As SqlConnection = New SqlConnection(sCon())
                Using sqlCmd As SqlCommand = New SqlCommand(cmd, Con)
                    Using Adp As SqlDataAdapter = New SqlDataAdapter(sqlCmd)
                        Try
                            Con.Open()
                            Adp.Fill(dt)
                            LoadArray_C(dt, mArray)
                        Catch ex As Exception
                        End Try
                    End Using
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' With zero rows, ReDim to -1 gives a zero-length array; with rows, only column 0 of each row
    ''' is read.
    ''' </summary>
    Private Sub LoadArray_C(ByRef dt As DataTable, ByRef MyArray() As String)
        Try
            MyArray = Nothing
            ReDim MyArray(dt.Rows.Count - 1)

            If dt.Rows.Count > 0 Then
                For r = 0 To dt.Rows.Count - 1
                    MyArray(r) = dt.Rows(r)(0).ToString().Trim

                Next
            End If
        Catch ex As Exception
            ReDim MyArray(-1)
        End Try
    End Sub

    ''' <summary>
    ''' The compiler chooses this overload when the ByRef argument is a String. It returns just the
    ''' first cell, and exceptions are discarded silently.
    ''' </summary>
    Public Sub ReadQuery(ByVal cmd As String, ByRef myValue As String)
        Using dt As New DataTable
            Using Con As SqlConnection = New SqlConnection(sCon())
                Using sqlCmd As SqlCommand = New SqlCommand(cmd, Con)
                    Using Adp As SqlDataAdapter = New SqlDataAdapter(sqlCmd)
                        Try
                            Con.Open()
                            Adp.Fill(dt)
                            LoadArray(dt, myValue)
                        Catch ex As Exception
                        End Try
                    End Using
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' myValue is cleared first, so the caller sees "" when there are no rows, no columns, or a
    ''' NULL in the first cell.
    ''' </summary>
    Private Sub LoadArray(ByRef dt As DataTable, ByRef myValue As String)
        Try
            myValue = ""
            If dt.Rows.Count > 0 And dt.Columns.Count > 0 Then
                myValue = dt.Rows(0)(0).ToString().Trim
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs a statement that returns no rows. The affected-row count is discarded, and errors are
    ''' shown in a message box.
    ''' </summary>
    Public Sub ExecuteQuery(ByVal cmd As String)
        Using Con As SqlConnection = New SqlConnection(sCon())
            Using sqlCmd As SqlCommand = New SqlCommand(cmd, Con)
                Try
                    Con.Open()
                    sqlCmd.ExecuteNonQuery()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        End Using
    End Sub

#End Region

#Region " Sequences and Control "

    ''' <summary>
    ''' Stores the serial in SerialNum rather than returning it, so callers read it from there
    ''' afterwards.
    ''' </summary>
    Public Sub dbNextSerial()
        SerialNum = dbGetNextSerial()
    End Sub

    ''' <summary>
    ''' Calls dbSession first, then increments the counter in tbl_Control. OUTPUT deleted.nextID
    ''' returns the value before the increment: if nextID is 100, this returns 100 and leaves 101.
    ''' There is no Try block here, so connection or SQL errors propagate to the caller.
    ''' </summary>
    Public Function dbGetNextSerial() As Long
        dbSession()
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand("UPDATE tbl_Control Set nextID = ((Select nextID FROM tbl_Control)  + 1) OUTPUT deleted.nextID", SqlConnection1)
                Using reader As SqlClient.SqlDataReader = command.ExecuteReader()
                    If reader IsNot Nothing Then
                        ' If tbl_Control returns no row, Read is False and reading column 0
                        ' throws.
                        reader.Read()
                        Return reader(0)
                    Else
                        Return 0
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Field is spliced in as a column name, so it must be a real column of tbl_Control. The first
    ''' row's value is trimmed through late binding on the Object that reader(0) returns, and errors
    ''' propagate to the caller.
    ''' </summary>
    Public Function dbReadControlField(ByVal Field As String) As String
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand(String.Format("Select {0} FROM tbl_Control ", Field), SqlConnection1)
                Using reader As SqlClient.SqlDataReader = command.ExecuteReader()
                    If reader IsNot Nothing Then
                        reader.Read()
                        Return reader(0).Trim
                    Else
                        Return ""
                    End If
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every row of tbl_control receives the value. Only the
    ''' value is a parameter; the column name is inserted as text.
    ''' </summary>
    Public Sub dbUpdateControlField(ByVal Field As String, ByVal val As String)
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand(String.Format("UPDATE tbl_control Set {0} = @val ", Field), SqlConnection1)
                command.Parameters.AddWithValue("@val", val)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region

#Region " Users "

    ''' <summary>
    ''' An empty name returns False without a query. Quotes are doubled so that a'b is sent as
    ''' 'a''b'. The match is confirmed again in .NET by comparing lower-cased text, so "Bob" and
    ''' "bob" count as the same name here.
    ''' </summary>
    Public Function dbNameUsed(ByVal val As String) As Boolean
        Dim res = ""
        Dim mQuery = ""
        If val = "" Then Return False
        mQuery = String.Format("Select user_name FROM tbl_users WHERE user_name = '{0}' ", Replace(val, "'", "''"))
        ReadQuery(mQuery, res)
        If res.ToLower = val.ToLower Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns all of view_users as a rows-by-columns array. If the query fails, the 0x0 array from
    ''' the initializer is returned.
    ''' </summary>
    Public Function dbUsers() As String(,)
        Dim res As String(,) = {}
        Dim mQuery = "SELECT * FROM view_users  "
        ReadQuery(mQuery, res)
        Return res
    End Function

    ''' <summary>
    ''' Matches on user_name exactly. If no row matches, nothing changes and no error is raised.
    ''' </summary>
    Public Sub dbUpdateUser(ByVal user As String, ByVal FullName As String, ByVal role As String,
                            ByVal location As String, ByVal email As String, ByVal account As String)
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand("UPDATE tbl_users SET  full_name = @Name, role = @Role, " &
                                                      "location = @Loc, email = @Mail, account = @Cust " &
                                                      "WHERE user_name = @User", SqlConnection1)
                command.Parameters.AddWithValue("@Name", FullName)
                command.Parameters.AddWithValue("@Role", role)
                command.Parameters.AddWithValue("@Loc", location)
                command.Parameters.AddWithValue("@Mail", email)
                command.Parameters.AddWithValue("@Cust", account)
                command.Parameters.AddWithValue("@User", user)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Generates a password, stores only its SHA2_512 hash, computed by SQL Server, and returns the
    ''' plain value to the caller.
    ''' </summary>
    Public Function dbAddUser(ByVal user As String, ByVal FullName As String, ByVal role As String,
                            ByVal location As String, ByVal email As String, ByVal account As String) As String
        Dim passHash = RandomPassword()  ' Set an unknown password
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand("INSERT INTO tbl_users (user_name, full_name, role, location, email, account, passhash) " &
                                                      "Values (@User, @Name, @Role, @Loc, @Mail, @Cust, HASHBYTES('SHA2_512', @Pass) )", SqlConnection1)
                command.Parameters.AddWithValue("@User", user)
                command.Parameters.AddWithValue("@Name", FullName)
                command.Parameters.AddWithValue("@Role", role)
                command.Parameters.AddWithValue("@Loc", location)
                command.Parameters.AddWithValue("@Mail", email)
                command.Parameters.AddWithValue("@Cust", account)
                ' The VarChar type matters: HASHBYTES hashes the bytes it receives, so this must
                ' match the non-Unicode literal that dbValidLogin hashes. A Nothing password is
                ' stored as the hash of "".
                command.Parameters.Add("@Pass", SqlDbType.VarChar).Value = If(passHash, "")
                command.ExecuteNonQuery()
            End Using
        End Using
        Return passHash
    End Function

    ''' <summary>
    ''' Removes the row whose user_name equals the argument exactly; an unknown name deletes
    ''' nothing.
    ''' </summary>
    Public Sub dbDeleteUser(ByVal user As String)
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand("DELETE FROM tbl_users WHERE user_name = @User", SqlConnection1)
                command.Parameters.AddWithValue("@User", user)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Maps the stored q1_id to its prompt text. Ids 1 to 8 have questions; 0 and any other value
    ''' give "Select Question".
    ''' </summary>
    Public Function Q1_ToString(ByVal id As Integer) As String
        If id = 0 Then
            Return "Select Question"
        ElseIf id = 1 Then
            Return "Your Role Model"
        ElseIf id = 2 Then
            Return "Oldest Friend"
        ElseIf id = 3 Then
            Return "Favorite Movie"
        ElseIf id = 4 Then
            Return "Your First Car"
        ElseIf id = 5 Then
            Return "Favorite Sport"
        ElseIf id = 6 Then
            Return "Your Superhero Power"
        ElseIf id = 7 Then
            Return "High School Attended"
        ElseIf id = 8 Then
            Return "Favorite Book"
        End If
        Return "Select Question"
    End Function

    ''' <summary>
    ''' Same scheme as Q1_ToString for q2_id, with a separate list of eight questions.
    ''' </summary>
    Public Function Q2_ToString(ByVal id As Integer) As String
        If id = 0 Then
            Return "Select Question"
        ElseIf id = 1 Then
            Return "Your Childhood Hero"
        ElseIf id = 2 Then
            Return "Mothers Maiden Name"
        ElseIf id = 3 Then
            Return "Father Middle Name"
        ElseIf id = 4 Then
            Return "Favorite Music Group"
        ElseIf id = 5 Then
            Return "City You Were Born"
        ElseIf id = 6 Then
            Return "Your Superhero Name"
        ElseIf id = 7 Then
            Return "Grade School Attended"
        ElseIf id = 8 Then
            Return "Oldest Pet Name"
        End If
        Return "Select Question"
    End Function

    ''' <summary>
    ''' Stores the question ids and answers exactly as given. dbValid_Q1 and dbValid_Q2 lower-case
    ''' both sides when comparing, so the case of a stored answer does not matter.
    ''' </summary>
    Public Sub dbUpdateSecurityQuestion(ByVal user As String, q1 As Integer, q1V As String, q2 As Integer, q2v As String)
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand("UPDATE tbl_users SET  q1_id = @q1, q1_val = @q1v, q2_id = @q2, q2_val = @q2v " &
                                                      "WHERE user_name = @User", SqlConnection1)
                command.Parameters.AddWithValue("@q1", q1)
                command.Parameters.AddWithValue("@q1v", q1V)
                command.Parameters.AddWithValue("@q2", q2)
                command.Parameters.AddWithValue("@q2v", q2v)
                command.Parameters.AddWithValue("@User", user)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' An empty email returns "" without a query. Only the first row matching the lower-cased email
    ''' is checked, so when several users share an email, only that row's answer can succeed. The
    ''' user name is returned only if the second-question answer matches case-insensitively.
    ''' </summary>
    Public Function dbValid_Q2(ByVal email As String, ByVal q2v As String) As String ' Return UserName
        Dim res As String() = {}
        Dim mQuery = ""
        If email = "" Then Return ""
        mQuery = String.Format("SELECT user_name, q2_val FROM tbl_users WHERE lower(email) = '{0}' ", Replace(email.ToLower, "'", "''"))
        ReadQuery_R(mQuery, res)
        ' LoadArray_R yields {Nothing, Nothing} when the email is unknown, so the res(1) Is
        ' Nothing test is what rejects that case.
        If res Is Nothing OrElse res.Length < 2 OrElse res(1) Is Nothing Then Return ""
        If res(1).ToLower = q2v.ToLower Then
            Return res(0)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Checks the first-question answer for a user name, compared lower-cased on both sides; an
    ''' empty name returns False without a query.
    ''' </summary>
    Public Function dbValid_Q1(ByVal user As String, ByVal q1v As String) As Boolean
        Dim res As String(,) = {}
        Dim mQuery = ""
        If user = "" Then Return False
        mQuery = String.Format("SELECT user_name, q1_val FROM tbl_users WHERE lower(user_name) = '{0}' ", Replace(user.ToLower, "'", "''"))
        ReadQuery(mQuery, res)
        ' A query with no rows gives GetLength(0) = 0, and an error gives a 0x0 array; both fall
        ' out here as False.
        If res Is Nothing OrElse res.GetLength(0) = 0 OrElse res.GetLength(1) < 2 Then Return False
        If res(0, 1).ToLower = q1v.ToLower Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns every view_users row whose email matches after lower-casing, as a rows-by-columns
    ''' array.
    ''' </summary>
    Public Function dbValidEmail(ByVal email As String) As String(,)
        Dim res As String(,) = {}
        Dim mQuery = String.Format("SELECT * FROM view_users WHERE lower(email) = '{0}' ", Replace(email.ToLower, "'", "''"))
        ReadQuery(mQuery, res)
        Return res
    End Function
    ''' <summary>
    ''' Returns only the first matching row. For an unknown id, the array has one Nothing per view
    ''' column rather than being empty.
    ''' </summary>
    Public Function dbValidUserID(ByVal userID As String) As String()
        Dim res As String() = {}
        Dim mQuery = String.Format("SELECT * FROM view_users WHERE lower(user_name) = '{0}' ", Replace(userID.ToLower, "'", "''"))
        ReadQuery_R(mQuery, res)
        Return res
    End Function

    '
    ' Special access
    '
    Public Function dbGetControlledAccess(ByVal userID As String) As String()
        Dim res As String() = {}
        ' The returned array follows this SELECT order: index 0 is sfBuild, 9 is sfUnship and 16
        ' is Billing. This differs from the parameter order of dbSetControlledAccess, where unShip
        ' comes fourth.
        Dim mQuery = String.Format("SELECT sfBuild, sfTransfer, sfShip, logiDash, tempDash, ZeroSales, 
                            OrderDates, UserGlass, Reports, sfUnship, projects, StockGlass, 
                            BELRATO, BELRATOProd, BELRATOAdmin, Deliver, Billing  
                    FROM tbl_users WHERE lower(user_name) = '{0}' ", Replace(userID.ToLower, "'", "''"))
        ReadQuery_R(mQuery, res)
        Return res
    End Function
    ''' <summary>
    ''' Overwrites all 17 access flags of one user in a single UPDATE, with each value passed
    ''' through as the string the caller supplies.
    ''' </summary>
    Public Sub dbSetControlledAccess(ByVal user As String, ByVal build As String, ByVal transfer As String,
                                     ByVal ship As String, ByVal unShip As String, ByVal logiDash As String,
                                     ByVal tempDash As String, ByVal zeroSales As String, ByVal orderDates As String,
                                     ByVal UserGlass As String, ByVal reports As String, ByVal projects As String,
                                     ByVal StockGlass As String, ByVal BELRATO As String, ByVal BELRATOProd As String,
                                     ByVal BELRATOAdmin As String, ByVal Deliver As String, ByVal Billing As String)

        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand("UPDATE tbl_users SET  sfBuild = @sfBuild, sfTransfer = @sfTransfer, sfShip = @sfShip,
                                             sfUnShip = @sfUnShip, logiDash = @logiDash, tempDash = @tempDash, zeroSales = @zeroSales,
                                             orderDates = @orderDates, UserGlass = @UserGlass, reports = @reports, projects = @projects, 
                                             StockGlass = @StockGlass, BELRATO = @BELRATO, BELRATOProd = @BELRATOProd, BELRATOAdmin= @BELRATOAdmin, 
                                             deliver = @deliver, billing= @billing
                                             WHERE user_name = @User", SqlConnection1)
                command.Parameters.AddWithValue("@sfBuild", build)
                command.Parameters.AddWithValue("@sfTransfer", transfer)
                command.Parameters.AddWithValue("@sfShip", ship)
                command.Parameters.AddWithValue("@sfUnShip", unShip)
                ' Parameters bind by name, so the order of these Add calls does not affect which
                ' column receives which value.
                command.Parameters.AddWithValue("@BELRATOProd", BELRATOProd)
                command.Parameters.AddWithValue("@BELRATOAdmin", BELRATOAdmin)
                command.Parameters.AddWithValue("@deliver", Deliver)
                command.Parameters.AddWithValue("@billing", Billing)


                command.Parameters.AddWithValue("@logiDash", logiDash)
                command.Parameters.AddWithValue("@tempDash", tempDash)
                command.Parameters.AddWithValue("@zeroSales", zeroSales)
                command.Parameters.AddWithValue("@orderDates", orderDates)
                command.Parameters.AddWithValue("@UserGlass", UserGlass)
                command.Parameters.AddWithValue("@reports", reports)
                command.Parameters.AddWithValue("@projects", projects)
                command.Parameters.AddWithValue("@StockGlass", StockGlass)
                command.Parameters.AddWithValue("@BELRATO", BELRATO)
                command.Parameters.AddWithValue("@User", user)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region


#Region " User Control "

    ''' <summary>
    ''' The numeric values are what the role checks compare MyUser(4) against. They are not
    ''' contiguous: CustomerNet is 8, CustomerQuote is 11, Disabled is 99, and undefined is 0.
    ''' Role_toString hard-codes the same labels as the Description attributes and does not read
    ''' them, so both must be edited together.
    ''' </summary>
    Public Enum UserRole
        undefined
        <Description("PRINEMEX Admin")> Admin = 1
        <Description("PRINEMEX CSR")> CSR = 2
        <Description("PRINEMEX Production")> Production = 3
        <Description("Customer (List)")> CustomerList = 4
        <Description("Customer (Quote)")> CustomerQuote = 11
        <Description("Customer (Net)")> CustomerNet = 8

        <Description("Disabled")> Disabled = 99
    End Enum

    ''' <summary>
    ''' Looks up a user by exact name and password hash and returns the first view_users row. A
    ''' failed login gives an array of Nothing sized to the view's columns, not an empty array.
    ''' </summary>
    Public Function dbValidLogin(ByVal User As String, ByVal Pass As String) As String()
        Dim res As String() = {}
        ' The password goes in as a quoted non-Unicode literal with quotes doubled, so HASHBYTES
        ' sees the same bytes as the VarChar parameter used when the hash was stored.
        Dim mQuery = String.Format("SELECT * FROM view_users WHERE user_name = '{0}' AND passhash = HASHBYTES('SHA2_512', '{1}' ) ", Replace(User, "'", "''"), Replace(Pass, "'", "''"))
        ReadQuery_R(mQuery, res)
        Return res
    End Function

    '
    '   User Roles
    '

    Public Function Role_toString(ByVal val As UserRole) As String
        ' These labels must stay identical to those in Role_toUserRole so that a role converted to
        ' text converts back. Any unlisted value gives "undefined".
        If val = UserRole.Admin Then Return "PRINEMEX Admin"
        If val = UserRole.Production Then Return "PRINEMEX Production"
        If val = UserRole.CSR Then Return "PRINEMEX CSR"
        If val = UserRole.CustomerList Then Return "Customer (List)"
        If val = UserRole.CustomerQuote Then Return "Customer (Quote)"
        If val = UserRole.CustomerNet Then Return "Customer (Net)"
        If val = UserRole.Disabled Then Return "Disabled"
        Return "undefined"
    End Function

    ''' <summary>
    ''' Only exact label matches are recognized; any other text, including "", maps to undefined
    ''' (0).
    ''' </summary>
    Public Function Role_toUserRole(ByVal val As String) As UserRole
        If val = "PRINEMEX Admin" Then Return UserRole.Admin
        If val = "PRINEMEX Production" Then Return UserRole.Production
        If val = "PRINEMEX CSR" Then Return UserRole.CSR
        If val = "Customer (List)" Then Return UserRole.CustomerList
        If val = "Customer (Quote)" Then Return UserRole.CustomerQuote
        If val = "Customer (Net)" Then Return UserRole.CustomerNet
        If val = "Disabled" Then Return UserRole.Disabled
        Return UserRole.undefined
    End Function

    '
    '   Global
    '

    Public Function RoleIsDisabled() As Boolean
        ' Every parameterless role check reads the role from MyUser(4), so that entry must be
        ' loaded before any of them is called.
        If MyUser(4) = UserRole.Disabled Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Variant for a role label rather than the current user; the label goes through
    ''' Role_toUserRole first.
    ''' </summary>
    Public Function RoleIsDisabled(ByVal RoleName As String) As Boolean
        If Role_toUserRole(RoleName) = UserRole.Disabled Then Return True
        Return False
    End Function

    Public Function RoleIsAdmin() As Boolean
        If MyUser(4) = UserRole.Admin Then Return True
        Return False
    End Function

    Public Function RoleIsCSR() As Boolean
        If MyUser(4) = UserRole.CSR Then Return True
        Return False
    End Function

    Public Function RoleIsProduction() As Boolean
        If MyUser(4) = UserRole.Production Then Return True
        Return False
    End Function

    ''' <summary>
    ''' In-house means Admin, Production or CSR; all three customer roles and Disabled return False.
    ''' </summary>
    Public Function RoleIsInhouse() As Boolean
        If MyUser(4) = UserRole.Admin Then Return True
        If MyUser(4) = UserRole.Production Then Return True
        If MyUser(4) = UserRole.CSR Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Same in-house set as the parameterless form; the label is converted once per comparison.
    ''' </summary>
    Public Function RoleIsInhouse(ByVal RoleName As String) As Boolean
        If Role_toUserRole(RoleName) = UserRole.Admin Then Return True
        If Role_toUserRole(RoleName) = UserRole.Production Then Return True
        If Role_toUserRole(RoleName) = UserRole.CSR Then Return True
        Return False
    End Function

    Public Function RoleIsCustomerNet() As Boolean
        If MyUser(4) = UserRole.CustomerNet Then Return True
        Return False
    End Function

    ''' <summary>
    ''' True for all three customer roles: List, Net and Quote.
    ''' </summary>
    Public Function RoleIsCustomer() As Boolean
        If MyUser(4) = UserRole.CustomerList Then Return True
        If MyUser(4) = UserRole.CustomerNet Then Return True
        If MyUser(4) = UserRole.CustomerQuote Then Return True
        Return False
    End Function

    ''' <summary>
    ''' CustomerQuote also counts as List here, so this is True for both roles.
    ''' </summary>
    Public Function RoleIsCustomerList() As Boolean
        If MyUser(4) = UserRole.CustomerList Then Return True
        If MyUser(4) = UserRole.CustomerQuote Then Return True
        Return False
    End Function

    ''' <summary>
    ''' In-house users who manage projects (tbl_users.projects set).
    ''' </summary>
    Public Function RoleIsProductManager() As Boolean
        ' AndAlso skips the MyUser lookup for users who are not in-house, and the projects flag
        ' must be exactly "1".
        Return RoleIsInhouse() AndAlso MyUser(UserData.Projects) = "1"
    End Function
    ''' <summary>
    ''' Only List and Net customers can submit; Quote customers return False.
    ''' </summary>
    Public Function RoleIsCustomerCanSubmit() As Boolean
        If MyUser(4) = UserRole.CustomerList Then Return True
        If MyUser(4) = UserRole.CustomerNet Then Return True
        Return False
    End Function

    Public Function ProgrammerMe() As Boolean
        ' Names are compared lower-cased. Two accounts qualify always, and four more only while
        ' Dev is True.
        If MyUser(1).ToLower = "devlead" Then Return True
        If MyUser(1).ToLower = "devlead2" Then Return True
        If MyUser(1).ToLower = "devleade" And Dev Then Return True
        If MyUser(1).ToLower = "devleadn" And Dev Then Return True
        If MyUser(1).ToLower = "devleadl" And Dev Then Return True
        If MyUser(1).ToLower = "devleadq" And Dev Then Return True
        Return False
    End Function
    Public Function Programmer() As Boolean
        ' Covers the accounts in ProgrammerMe plus two more that qualify regardless of Dev.
        If MyUser(1).ToLower = "devlead" Then Return True
        If MyUser(1).ToLower = "devlead2" Then Return True
        If MyUser(1).ToLower = "devleade" And Dev Then Return True
        If MyUser(1).ToLower = "devleadn" And Dev Then Return True
        If MyUser(1).ToLower = "devleadl" And Dev Then Return True
        If MyUser(1).ToLower = "devleadq" And Dev Then Return True
        If MyUser(1).ToLower = "devtwo" Then Return True
        If MyUser(1).ToLower = "devthree" Then Return True
        Return False
    End Function
    Public Function Programmer(ByVal user As String) As Boolean
        ' Checks the given name instead of MyUser(1), applying the same Dev rule to the four
        ' conditional accounts.
        If user.ToLower = "devlead" Then Return True
        If user.ToLower = "devlead2" Then Return True
        If user.ToLower = "devleade" And Dev Then Return True
        If user.ToLower = "devleadn" And Dev Then Return True
        If user.ToLower = "devleadl" And Dev Then Return True
        If user.ToLower = "devleadq" And Dev Then Return True
        If user.ToLower = "devtwo" Then Return True

        Return False
    End Function
    Public Function CustomerCanSubmit(ByVal thisCustomer As Object()) As Boolean
        ' Any first element equal to "1", "2", "3", "10" or "11" blocks submission; anything else,
        ' for example "4", returns True.
        If thisCustomer(0) = "1" Then Return False
        If thisCustomer(0) = "2" Then Return False
        If thisCustomer(0) = "3" Then Return False
        If thisCustomer(0) = "10" Then Return False
        If thisCustomer(0) = "11" Then Return False

        Return True
    End Function


#End Region

#Region " Passwords "

    ''' <summary>
    ''' Besides setting the new hash, this clears pcid and resets both question ids to 0, which
    ''' Q1_ToString and Q2_ToString show as "Select Question".
    ''' </summary>
    Public Sub dbUpdateUserPasshash(ByVal user As String, ByVal Pass As String)
        Using SqlConnection1 As New SqlClient.SqlConnection(sCon())
            SqlConnection1.Open()
            Using command As New SqlClient.SqlCommand("UPDATE tbl_users SET pcid = '', q1_id = 0, q2_id = 0, passHash = HASHBYTES('SHA2_512', @Pass) " &
                                                      "WHERE user_name = @User", SqlConnection1)
                command.Parameters.AddWithValue("@User", user)
                ' Typed VarChar for the same reason as in dbAddUser, so dbValidLogin's literal
                ' hashes to the same bytes; Nothing is stored as the hash of "".
                command.Parameters.Add("@Pass", SqlDbType.VarChar).Value = If(Pass, "")

                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region

End Module
