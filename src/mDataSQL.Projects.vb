' Data-access routines for a SQL Server database, covering four areas: project rows in pro_master,
' per-date and per-location capacity buckets in tbl_bucket_value with per-location defaults in
' tbl_buckets, removal of attachments that have no config row, and enums used as positional
' indexes into string arrays. Each write opens its own connection from sCon and disposes it when
' the Using block ends, so no connection is shared between calls. Project writes take a positional
' String array, and status changes stamp the current user (MyUser indexed by UserData.UserId) and
' Now. incrementBucket first asks whether a date/location row exists, then either inserts it,
' seeding its limit from the location default, or adds to its value.
Imports System.Data.SqlClient

Partial Module mDataSQL
#Region "Project"
    ''' <summary>
    ''' Inserts one project from a positional array: val must reach index 36 or an
    ''' IndexOutOfRangeException is raised. Index 0 is never read because ProID is generated.
    ''' Indexes 14 to 17, 19 and 21 to 26 are also unread here, since the later dates and the lost
    ''' reason are only written by dbUpdateProject. dbSession runs before the connection opens, as
    ''' in dbUpdateProject.
    ''' </summary>
    Public Sub dbInsertProject(val() As String)
        dbSession()
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("INSERT INTO pro_master (ProID, customer, proName, colors, contact, email, unitSerial, unitDesc, 
                                                                         unitQty, qtyDisc, price, buildAt, deliveries, deliverto, address, 
                                                                         city, state, zip, distance, delCharge, minOrder, comment, 
                                                                         expectAward, createdBy, created, status, status2, internalCmt) VALUES (@ProID, @customer, @proName, @colors, @contact, @email, @unitSerial, @unitDesc, 
                                                                         @unitQty, @qtyDisc, @price, @buildAt, @deliveries, @deliverto, @address,  
                                                                         @city, @state, @zip, @distance, @delCharge, @minOrder, @comment, 
                                                                         @expectAward, @createdBy, @created, @status, @status2, @internalCmt) ", con)
                ' The key comes from dbGetNextProjectID, evaluated while the parameters are built
                ' and before the INSERT runs.
                cmd.Parameters.AddWithValue("@ProID", dbGetNextProjectID())
                cmd.Parameters.AddWithValue("@customer", val(1))
                cmd.Parameters.AddWithValue("@proName", val(2))
                ' Array positions do not follow column order: colors sits at 28 and the address
                ' block at 29 to 35, after the fields at 1 to 13.
                cmd.Parameters.AddWithValue("@colors", val(28))
                cmd.Parameters.AddWithValue("@contact", val(3))
                cmd.Parameters.AddWithValue("@email", val(4))
                cmd.Parameters.AddWithValue("@unitSerial", val(5))
                cmd.Parameters.AddWithValue("@unitDesc", val(8))
                cmd.Parameters.AddWithValue("@unitQty", val(6))
                cmd.Parameters.AddWithValue("@qtyDisc", val(7))
                cmd.Parameters.AddWithValue("@price", val(10))
                cmd.Parameters.AddWithValue("@buildAt", val(9))
                cmd.Parameters.AddWithValue("@deliverto", val(11))
                cmd.Parameters.AddWithValue("@deliveries", val(12))
                cmd.Parameters.AddWithValue("@comment", val(13))
                cmd.Parameters.AddWithValue("@status", val(18))
                cmd.Parameters.AddWithValue("@status2", val(36))
                ' Only the expected-award date is set on insert, converted by dbDate from its
                ' string form.
                cmd.Parameters.AddWithValue("@expectAward", dbDate(val(20)))
                cmd.Parameters.AddWithValue("@internalCmt", val(27))
                cmd.Parameters.AddWithValue("@address", val(29))
                cmd.Parameters.AddWithValue("@city", val(30))
                cmd.Parameters.AddWithValue("@state", val(31))
                cmd.Parameters.AddWithValue("@zip", val(32))
                cmd.Parameters.AddWithValue("@distance", val(33))
                cmd.Parameters.AddWithValue("@delCharge", val(34))
                cmd.Parameters.AddWithValue("@minOrder", val(35))
                ' The creator is the user id element of MyUser, the row indexed by UserData.UserId
                ' (value 1).
                cmd.Parameters.AddWithValue("@createdBy", MyUser(mDataSQL.UserData.UserId))
                ' Now is the client machine's local clock, not the database server's.
                cmd.Parameters.AddWithValue("@created", Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Rewrites an existing project from the same array layout used by dbInsertProject, matching
    ''' rows by unitSerial (val(5)) rather than ProID. Customer, unitSerial, createdBy and created
    ''' are left untouched. Every row sharing the serial is updated, and an unknown serial affects
    ''' no rows without raising an error.
    ''' </summary>
    Public Sub dbUpdateProject(val() As String)
        dbSession()
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE pro_master SET proName=@proName, colors=@colors, contact=@contact, email=@email, unitQty=@unitQty, qtyDisc=@qtyDisc, price=@price, 
                                                                        buildAt=@buildAt, deliveries=@deliveries, deliverto=@deliverto, address=@address, city=@city, state=@state, zip=@zip, 
                                                                        distance=@distance, delCharge=@delCharge, minOrder=@minOrder, comment=@comment, 
                                                                        status=@status, status2=@status2, expectAward=@expectAward, receiveAward=@receiveAward, expectStart=@expectStart, 
                                                                        expectComplete=@expectComplete, actualStart=@actualStart, actualComplete=@actualComplete, 
                                                                        maintainedBy=@maintainedBy, maintained=@maintained, lostReason=@lostReason, internalCmt = @internalCmt  WHERE unitSerial = @unitSerial", con)
                cmd.Parameters.AddWithValue("@proName", val(2))
                cmd.Parameters.AddWithValue("@colors", val(28))
                cmd.Parameters.AddWithValue("@contact", val(3))
                cmd.Parameters.AddWithValue("@email", val(4))
                cmd.Parameters.AddWithValue("@unitQty", val(6))
                cmd.Parameters.AddWithValue("@qtyDisc", val(7))
                cmd.Parameters.AddWithValue("@price", val(10))
                cmd.Parameters.AddWithValue("@buildAt", val(9))
                cmd.Parameters.AddWithValue("@deliverto", val(11))
                cmd.Parameters.AddWithValue("@deliveries", val(12))
                cmd.Parameters.AddWithValue("@comment", val(13))
                cmd.Parameters.AddWithValue("@status", val(18))
                cmd.Parameters.AddWithValue("@status2", val(36))
                ' All six date fields pass through dbDate, so the string-to-date conversion is the
                ' same for every date column.
                cmd.Parameters.AddWithValue("@expectAward", dbDate(val(20)))
                cmd.Parameters.AddWithValue("@receiveAward", dbDate(val(21)))
                cmd.Parameters.AddWithValue("@expectStart", dbDate(val(22)))
                cmd.Parameters.AddWithValue("@expectComplete", dbDate(val(23)))
                cmd.Parameters.AddWithValue("@actualStart", dbDate(val(24)))
                cmd.Parameters.AddWithValue("@actualComplete", dbDate(val(25)))
                cmd.Parameters.AddWithValue("@lostReason", val(26))
                cmd.Parameters.AddWithValue("@internalCmt", val(27))
                cmd.Parameters.AddWithValue("@address", val(29))
                cmd.Parameters.AddWithValue("@city", val(30))
                cmd.Parameters.AddWithValue("@state", val(31))
                cmd.Parameters.AddWithValue("@zip", val(32))
                cmd.Parameters.AddWithValue("@distance", val(33))
                cmd.Parameters.AddWithValue("@delCharge", val(34))
                cmd.Parameters.AddWithValue("@minOrder", val(35))
                cmd.Parameters.AddWithValue("@maintainedBy", MyUser(mDataSQL.UserData.UserId))
                cmd.Parameters.AddWithValue("@maintained", Now)
                ' unitSerial is bound last but is only the WHERE key; it is never written, so a
                ' project's serial cannot be changed here.
                cmd.Parameters.AddWithValue("@unitSerial", val(5))
                cmd.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Sets only status plus the maintenance stamp for every row with this serial. Unlike the
    ''' insert and full update, it does not call dbSession first.
    ''' </summary>
    Public Sub dbUpdateProStatus(serial As String, status As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE pro_master SET status = @status, 
                                                        maintainedBy = @maintainedBy, 
                                                        maintained = @maintained  
                                              WHERE unitSerial = @Serial", con)
                cmd.Parameters.AddWithValue("@Serial", serial)
                cmd.Parameters.AddWithValue("@status", status)
                cmd.Parameters.AddWithValue("@maintainedBy", MyUser(mDataSQL.UserData.UserId))
                cmd.Parameters.AddWithValue("@maintained", Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Marks a project complete. It sets status to proStatuses.complete, sets the actual completion
    ''' date to today, and refreshes the maintenance stamp.
    ''' </summary>
    Public Sub dbMarkProjectComplete(serial As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE pro_master SET status = @status, 
                                                        actualComplete = @actualComplete, 
                                                        maintainedBy = @maintainedBy, 
                                                        maintained = @maintained  
                                              WHERE unitSerial = @Serial", con)
                cmd.Parameters.AddWithValue("@Serial", serial)
                cmd.Parameters.AddWithValue("@status", proStatuses.complete)
                ' The date is sent as text in the current culture's short-date pattern, so the
                ' server must be able to convert that format into the column.
                cmd.Parameters.AddWithValue("@actualComplete", Today.ToShortDateString)
                cmd.Parameters.AddWithValue("@maintainedBy", MyUser(mDataSQL.UserData.UserId))
                cmd.Parameters.AddWithValue("@maintained", Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Marks a project for requote. It writes the requote status, the caller's status2 and reason,
    ''' and closes the project by setting actualComplete to today.
    ''' </summary>
    Public Sub dbMarkProjectRequote(serial As String, status2 As String, Reason As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE pro_master SET status = @status, 
                                                        status2 = @status2, 
                                                        actualComplete = @actualComplete, 
                                                        LostReason = @Reason, 
                                                        maintainedBy = @maintainedBy, 
                                                        maintained = @maintained   
                                              WHERE unitSerial = @Serial", con)
                cmd.Parameters.AddWithValue("@Serial", serial)
                ' Reason goes into the LostReason column, the same column dbUpdateProject writes
                ' from val(26).
                cmd.Parameters.AddWithValue("@Reason", Reason)
                cmd.Parameters.AddWithValue("@status", proStatuses.requote)
                cmd.Parameters.AddWithValue("@status2", status2)
                cmd.Parameters.AddWithValue("@actualComplete", Today.ToShortDateString)
                cmd.Parameters.AddWithValue("@maintainedBy", MyUser(mDataSQL.UserData.UserId))
                cmd.Parameters.AddWithValue("@maintained", Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Records today as the actual start date for the serial. No maintainedBy/maintained stamp is
    ''' written.
    ''' </summary>
    Public Sub dbSetProjectStart(serial As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE pro_master SET actualStart = @actualStart 
                                             WHERE unitSerial = @Serial", con)
                cmd.Parameters.AddWithValue("@Serial", serial)
                cmd.Parameters.AddWithValue("@actualStart", Today.ToShortDateString)

                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Records today as the award-received date. Like dbSetProjectStart, it leaves the maintenance
    ''' stamp unchanged.
    ''' </summary>
    Public Sub dbSetProjectAwarded(serial As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE pro_master SET receiveAward = @receiveAward 
                                              WHERE unitSerial = @Serial", con)
                cmd.Parameters.AddWithValue("@Serial", serial)
                cmd.Parameters.AddWithValue("@receiveAward", Today.ToShortDateString)

                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Records today as the expected start date, overwriting any date already stored there.
    ''' </summary>
    Public Sub dbSetExpectedStart(serial As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE pro_master SET expectStart = @expectStart WHERE unitSerial = @Serial", con)
                cmd.Parameters.AddWithValue("@Serial", serial)
                cmd.Parameters.AddWithValue("@expectStart", Today.ToShortDateString)

                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Adds val to qtyMade and returns the new total in one statement: OUTPUT inserted.qtyMade
    ''' yields the post-update value. For example, qtyMade 5 and val 3 stores and returns 8. The
    ''' scalar subquery requires the serial to match at most one row, since SQL Server raises an
    ''' error when a subquery used as a value returns several.
    ''' </summary>
    Public Function dbProjectAddMadeQty(serial As String, val As Integer) As Long
        Dim res As Long
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE Pro_Master Set qtyMade = ((Select qtyMade FROM pro_master WHERE unitSerial = @serial )  + @val) 
                                              OUTPUT inserted.qtyMade WHERE unitSerial = @Serial ", con)
                cmd.Parameters.AddWithValue("@val", val)
                cmd.Parameters.AddWithValue("@serial", serial)

                Using rs As SqlDataReader = cmd.ExecuteReader()
                    ' When no row matches, the UPDATE outputs nothing, Read returns False, and the
                    ' function returns 0.
                    If rs IsNot Nothing AndAlso rs.Read() Then
                        res = CLng(rs(0))
                    Else
                        res = 0
                    End If

                End Using
            End Using
        End Using
        Return res
    End Function

    ''' <summary>
    ''' Lists projects from view_pro_master for one numeric status, or all projects when status is
    ''' "-1". Non-numeric input returns the empty array without querying. The numeric check is what
    ''' allows status to be placed into the SQL text unquoted, e.g. "3" gives WHERE status = 3.
    ''' </summary>
    Public Function dbProjects(status As String) As String(,)
        Dim SqlS As String = ""
        Dim result As String(,) = New String(,) {}
        If Not IsNumeric(status) Then
            Return result
        End If
        SqlS = String.Format("SELECT * FROM view_pro_master WHERE status = {0} ", status)

        ' "-1" replaces the filtered query entirely rather than adding to it.
        If status = "-1" Then
            SqlS = "SELECT * FROM view_pro_master "
        End If
        ReadQuery(SqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Same as the single-argument overload, but adds an optional Status2 filter; an empty Status2
    ''' or "All" means no filter. Status2 is quoted with single quotes doubled, so a value such as
    ''' O'Neil becomes 'O''Neil'.
    ''' </summary>
    Public Function dbProjects(Status As String, Status2 As String) As String(,)
        Dim SqlS As String = ""
        Dim result As String(,) = New String(,) {}
        If Not IsNumeric(Status) Then
            Return result
        End If
        SqlS = String.Format("SELECT * FROM view_pro_master WHERE status = {0} ", Status)
        If Not (Status2 = "" Or Status2 = "All") Then
            SqlS &= String.Format("AND Status2 = '{0}' ", Replace(Status2, "'", "''"))
        End If

        ' For "-1" the query is rebuilt, so Status2 needs WHERE instead of AND. For example,
        ' ("-1", "X") gives SELECT * FROM view_pro_master WHERE Status2 = 'X'.
        If Status = "-1" Then
            SqlS = "SELECT * FROM view_pro_master "
            If Not (Status2 = "" Or Status2 = "All") Then
                SqlS &= String.Format("WHERE Status2 = '{0}' ", Replace(Status2, "'", "''"))
            End If
        End If
        ReadQuery(SqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Looks up a project by a numeric value that may be either a ProID or a unit serial. Both
    ''' columns are tested, so one call can return rows from two different projects when one's id
    ''' equals another's serial.
    ''' </summary>
    Public Function dbProjectById(id As String) As String(,)
        Dim SqlS As String = ""
        Dim result As String(,) = New String(,) {}
        If Not IsNumeric(id) Then
            Return result
        End If

        SqlS = String.Format("SELECT * FROM view_pro_master WHERE proid = {0} or unitserial = {1} ", id, id)
        ReadQuery(SqlS, result)

        Return result
    End Function

    ''' <summary>
    ''' Returns the distinct Status2 values for a numeric status, or across all projects for "-1",
    ''' as a one-dimensional array filled by ReadQuery_C. These are the values that can be passed to
    ''' the Status2 filter of dbProjects.
    ''' </summary>
    Public Function dbProjectStatus2(Status As String) As String()
        Dim SqlS As String = ""
        Dim result As String() = {}
        If Not IsNumeric(Status) Then
            Return result
        End If

        SqlS = String.Format("SELECT distinct Status2 FROM pro_master WHERE status = {0} ", Status)
        If Status = "-1" Then
            SqlS = "SELECT distinct Status2 FROM pro_master "
        End If
        ReadQuery_C(SqlS, result)
        Return result
    End Function
#End Region

#Region "Buckets"
    ''' <summary>
    ''' Bucket locations. Members carry a leading underscore because Visual Basic identifiers cannot
    ''' start with a digit. The text codes from Bucket_toString are positional: a '$' in the third
    ''' character marks the codes read by dbBucketValueSales, a T or H in the third character those
    ''' read by dbBucketValueTempGP, and a T or H in the first character those read by
    ''' dbBucketValueTempTD. C11 and C16 match none of these three filters.
    ''' </summary>
    Public Enum buckets
        _01
        _03
        _04
        _06
        _07
        _11T
        _11H
        _16T
        _16H
        _T11
        _H11
        _T16
        _H16
        _C11
        _C16
    End Enum


    ''' <summary>
    ''' Maps an enum member to the three-character location code stored in the Location columns. A
    ''' value outside the enum, such as CType(99, buckets), returns "", which matches no location
    ''' row.
    ''' </summary>
    Private Function Bucket_toString(b As buckets) As String
        Select Case b
            Case buckets._01
                Return "01$"
            Case buckets._03
                Return "03$"
            Case buckets._04
                Return "04$"
            Case buckets._06
                Return "06$"
            Case buckets._07
                Return "07$"
            Case buckets._11T
                Return "11T"
            Case buckets._11H
                Return "11H"
            Case buckets._16T
                Return "16T"
            Case buckets._16H
                Return "16H"
            Case buckets._T11
                Return "T11"
            Case buckets._H11
                Return "H11"
            Case buckets._T16
                Return "T16"
            Case buckets._H16
                Return "H16"
            Case buckets._C11
                Return "C11"
            Case buckets._C16
                Return "C16"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the capacity for one date and location. A limit stored on that date's
    ''' tbl_bucket_value row takes precedence; otherwise the location default from tbl_buckets
    ''' applies. CDate raises an exception for an unparseable eta, and CInt raises one if neither
    ''' source has a value.
    ''' </summary>
    Public Function GetBucketLimit(eta As String, loc As buckets) As Integer
        ' The date is reduced to MM/dd/yy text, which drops any time of day. The server then
        ' compares it against CAST([eta] AS Date), using its own date-format settings.
        Dim datestr As String = CDate(eta).ToString("MM/dd/yy")
        Dim location As String = Bucket_toString(loc)

        Dim bktStr As String = ExistingBucketLimit(datestr, location)
        If bktStr = "" Then
            Return CInt(dbBucketDefault(location))
        Else
            Return CInt(bktStr)

        End If
    End Function

    ''' <summary>
    ''' Reads the per-date limit (Bucket column), returning "" when there is no row. Both values are
    ''' placed directly into the SQL text. Within this file they always come from Bucket_toString
    ''' and a MM/dd/yy formatting, so neither contains a quote.
    ''' </summary>
    Private Function ExistingBucketLimit(eta As String, loc As String) As String
        Dim result As String = ""
        Dim sqlS As String = String.Format("SELECT Bucket FROM tbl_Bucket_value WHERE CAST([eta] as Date) = '{0}' AND Location = '{1}' ", eta, loc)

        ReadQuery(sqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Returns the amount already booked against a date and location. A missing row counts as 0,
    ''' unlike GetBucketLimit, which falls back to the default.
    ''' </summary>
    Public Function GetBucketValue(eta As String, loc As buckets) As Integer
        Dim datestr As String = CDate(eta).ToString("MM/dd/yy")
        Dim location As String = Bucket_toString(loc)

        Dim bktStr As String = ExistingBucketValue(datestr, location)
        If bktStr = "" Then
            Return 0
        Else
            Return CInt(bktStr)

        End If
    End Function

    ''' <summary>
    ''' Same lookup as ExistingBucketLimit but reads the value column instead of Bucket.
    ''' </summary>
    Private Function ExistingBucketValue(eta As String, loc As String) As String
        Dim result As String = ""
        Dim sqlS As String = String.Format("SELECT value FROM tbl_Bucket_value WHERE CAST([eta] as Date) = '{0}' AND Location = '{1}' ", eta, loc)
        ReadQuery(sqlS, result)

        Return result

    End Function

    ''' <summary>
    ''' Adds val to the booked amount for a date and location. An empty eta does nothing. CInt
    ''' raises an exception when val is not numeric. Row existence is tested through the limit
    ''' lookup. For example, with no row, val "4" inserts a row with value 4; a second call with "2"
    ''' then brings it to 6.
    ''' </summary>
    Public Sub incrementBucket(eta As String, loc As buckets, val As String)
        If eta = "" Then
            Exit Sub
        End If
        Dim datestr As String = CDate(eta).ToString("MM/dd/yy")
        Dim location As String = Bucket_toString(loc)
        Dim val1 As Integer = CInt(val)

        If ExistingBucketLimit(datestr, location) = "" Then

            ' The CInt/CStr round trip sends a normalised integer string, so " 4" is stored as
            ' "4".
            insertBucket(datestr, location, CStr(val1))
        Else
            updateBucket(datestr, location, CStr(val1))
        End If
    End Sub

    ''' <summary>
    ''' Returns the default limit for a location code, or "" when tbl_buckets has no row for it. The
    ''' location is quoted with single quotes doubled.
    ''' </summary>
    Public Function dbBucketDefault(loc As String) As String
        Dim result As String = ""
        Dim sqlS As String = String.Format("SELECT Bucket FROM tbl_Buckets WHERE Location = '{0}' ", Replace(loc, "'", "''"))
        ReadQuery(sqlS, result)

        Return result

    End Function

    ''' <summary>
    ''' Creates the date/location row with val as its first value. The limit is copied from the
    ''' location default at insert time, so a later change through dbSetBucketDefault(loc, val) does
    ''' not reach this row.
    ''' </summary>
    Private Sub insertBucket(eta As String, loc As String, val As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("INSERT INTO tbl_bucket_value (eta, location, bucket, value) Values (@eta, @loc, @bucket, @val )", con)
                cmd.Parameters.AddWithValue("@bucket", dbBucketDefault(loc))
                cmd.Parameters.AddWithValue("@eta", eta)
                cmd.Parameters.AddWithValue("@loc", loc)
                cmd.Parameters.AddWithValue("@val", val)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Adds val to the existing Value of the matching row, leaving the limit alone. No matching row
    ''' means no change and no error.
    ''' </summary>
    Public Sub updateBucket(eta As String, loc As String, val As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE tbl_bucket_value SET [Value] = [Value] + @val WHERE ETA = @eta AND location = @loc ", con)
                cmd.Parameters.AddWithValue("@val", val)
                cmd.Parameters.AddWithValue("@eta", eta)
                cmd.Parameters.AddWithValue("@loc", loc)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Changes only the location default in tbl_buckets. Rows already in tbl_bucket_value keep the
    ''' limit copied when they were inserted.
    ''' </summary>
    Public Sub dbSetBucketDefault(loc As String, val As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()

            Using cmd As SqlCommand = New SqlCommand("UPDATE tbl_buckets SET bucket =  @val WHERE location = @loc ", con)
                cmd.Parameters.AddWithValue("@val", val)
                cmd.Parameters.AddWithValue("@loc", loc)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Overrides the limit of a single date's row in tbl_bucket_value for the location, leaving the
    ''' location default unchanged. The eta is reformatted to MM/dd/yy before it is bound.
    ''' </summary>
    Public Sub dbSetBucketDefault(eta As String, loc As String, val As String)
        Using con As SqlConnection = New SqlConnection(sCon)
            con.Open()
            Dim etastr As String = CDate(eta).ToString("MM/dd/yy")
            Using cmd As SqlCommand = New SqlCommand("UPDATE tbl_bucket_value SET bucket =  @val WHERE eta = @eta AND location = @loc ", con)
                cmd.Parameters.AddWithValue("@eta", etastr)
                cmd.Parameters.AddWithValue("@val", val)
                cmd.Parameters.AddWithValue("@loc", loc)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Sets the Max of the location's existing buckets from the start date forward.
    ''' </summary>
    Public Sub updateBuckets(start As String, loc As String, val As String)
        ' start is cut to its date part, so every row dated on or after that day's midnight is
        ' updated. Rows are created only by incrementBucket, so later dates with no bookings
        ' receive no limit here. ExecParams takes the SQL followed by alternating parameter names
        ' and values.
        ExecParams("UPDATE tbl_bucket_value SET bucket = @val WHERE location = @loc AND CONVERT(DATETIME, eta) >= @St",
                   "@val", val, "@loc", loc, "@St", CDate(start).Date)
    End Sub

    ''' <summary>
    ''' Returns all sales-bucket rows (location codes with '$' as the third character) from eta
    ''' onward, ordered by date and then location.
    ''' </summary>
    Public Function dbBucketValueSales(eta As String) As String(,)
        Dim result(,) As String = New String(,) {}
        Dim etastr As String = CDate(eta).ToString("MM/dd/yy")
        Dim sqlS As String = String.Format("SELECT * FROM tbl_Bucket_Value WHERE CAST([eta] as Date) >= '{0}' 
                    AND substring(location,3,1) = '$' 
                    ORDER BY CAST([eta] as Date), location ", etastr)
        ReadQuery(sqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Returns rows whose location code has T or H as its third character (11T, 11H, 16T, 16H) from
    ''' eta onward.
    ''' </summary>
    Public Function dbBucketValueTempGP(eta As String) As String(,)
        Dim result(,) As String = New String(,) {}
        Dim etastr As String = CDate(eta).ToString("MM/dd/yy")
        Dim sqlS As String = String.Format("SELECT * FROM tbl_Bucket_Value WHERE CAST([eta] as Date) >= '{0}' 
                    AND (substring(location,3,1) = 'T' OR substring(location,3,1) = 'H' )
                    ORDER BY CAST([eta] as Date), location ", etastr)
        ReadQuery(sqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Returns rows whose location code starts with T or H (T11, H11, T16, H16) from eta onward.
    ''' This is the mirror of dbBucketValueTempGP's third-character test.
    ''' </summary>
    Public Function dbBucketValueTempTD(eta As String) As String(,)
        Dim result(,) As String = New String(,) {}
        Dim etastr As String = CDate(eta).ToString("MM/dd/yy")
        Dim sqlS As String = String.Format("SELECT * FROM tbl_Bucket_Value WHERE CAST([eta] as Date) >= '{0}' 
                    AND (substring(location,1,1) = 'T' OR substring(location,1,1) = 'H' )
                    ORDER BY CAST([eta] as Date), location ", etastr)
        ReadQuery(sqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Returns every row for one location code from eta onward, ordered by date; the location's
    ''' quotes are doubled.
    ''' </summary>
    Public Function dbBucketValues(eta As String, loc As String) As String(,)
        Dim result(,) As String = New String(,) {}
        Dim etastr As String = CDate(eta).ToString("MM/dd/yy")
        Dim sqlS As String = String.Format("SELECT * FROM tbl_Bucket_Value WHERE CAST([eta] as Date) >= '{0}' 
                    AND location = '{1}' 
                    ORDER BY CAST([eta] as Date), location ", etastr, Replace(loc, "'", "''"))
        ReadQuery(sqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Despite returning from the value table, this reads the Bucket (limit) column for one date
    ''' and location, and returns "" when no row exists.
    ''' </summary>
    Public Function dbBucketValue(eta As String, loc As String) As String
        Dim result As String = ""
        Dim etastr As String = CDate(eta).ToString("MM/dd/yy")
        Dim sqlS As String = String.Format("SELECT Bucket FROM tbl_Bucket_Value WHERE CAST([eta] as Date) = '{0}' 
                    AND location = '{1}' ", etastr, Replace(loc, "'", "''"))
        ReadQuery(sqlS, result)
        Return result
    End Function

    ''' <summary>
    ''' Returns the whole row for one date and location as a one-dimensional array filled by
    ''' ReadQuery_R.
    ''' </summary>
    Public Function dbBucketRecord(eta As String, loc As String) As String()
        Dim result() As String = {}
        Dim etastr As String = CDate(eta).ToString("MM/dd/yy")
        Dim sqlS As String = String.Format("SELECT * FROM tbl_Bucket_Value WHERE CAST([eta] as Date) = '{0}' 
                    AND location = '{1}' ", etastr, Replace(loc, "'", "''"))
        ReadQuery_R(sqlS, result)
        Return result
    End Function
#End Region

#Region "Attachments"
    ''' <summary>
    ''' Deletes at most 50 attachments per call whose id has no tbl_config row, so more orphans need
    ''' repeated calls. OUTPUT returns the deleted ids into attachLst, which is not used after the
    ''' call.
    ''' </summary>
    Public Sub dbDeleteAttachmentNoConfig()
        Dim attachLst() As String = {}
        Dim SqlS As String = "DELETE TOP(50) from tbl_attachments 
                     OUTPUT deleted.[id]
                     WHERE NOT EXISTS (SELECT * FROM tbl_config WHERE tbl_attachments.id = tbl_config.id)"
        ReadQuery_C(SqlS, attachLst)
    End Sub
#End Region

#Region "Enums"
    ''' <summary>
    ''' Stored status codes. Members up to Quoted take 0 to 10 implicitly, then CancelledAfterOrder
    ''' is 12 and Converted is 20. Codes 11 and 13 to 19 have no member, and inserting a member
    ''' before Quoted would renumber the later implicit values.
    ''' </summary>
    Public Enum ConfigStatus
        undefined
        Initiated
        Submitted
        Cancelled
        Ordered
        Shipped
        Deleted
        Delivered
        priceRequest
        priceApprove
        Quoted
        CancelledAfterOrder = 12
        Converted = 20
    End Enum

    ''' <summary>
    ''' Positions in the MyUser array. UserId (1) is the element written to createdBy and
    ''' maintainedBy above, and reordering members would change which element is read.
    ''' </summary>
    Public Enum UserData
        Number
        UserId
        unused
        FullName
        Role
        Location
        Email
        Account
        LastLogin
        SessionId
        PcId
        hash
        Q1_id
        Q1_val
        Q2_id
        Q2_val
        Version
        Reports
        LogiDash
        TempDash
        ZeroSales
        OrderDates
        UserGlass
        Projects
        StockGlass
        BELRATO
    End Enum

    ''' <summary>
    ''' Column positions for a glass row. _last follows the sixteen fields, so its value, 16, equals
    ''' their count.
    ''' </summary>
    Public Enum gls
        id
        idx
        qty
        branch
        color
        sqft
        weight
        polish
        miter
        norrevo
        width
        height
        shape
        process
        edgework
        glass
        _last
    End Enum

    ''' <summary>
    ''' Positions of config fields in a string array. The _open placeholders hold positions, so
    ''' removing or reordering any member shifts every later index, and _lastField, as the final
    ''' member, equals the count of those before it.
    ''' </summary>
    Public Enum ConfigData
        ConfigID
        Product
        Status
        Location
        Customer
        POnumber
        builder
        createdBy
        createdDt
        lastMaintBy
        lastMaintDt
        color
        glass
        height
        trackingId
        soInternalId
        orderBy
        orderDt
        orderNotes
        shipDt
        transfer
        bomPrice
        userPrice
        priceReason
        buildAt
        SubmitHold
        _open2_1char
        TransferDate
        QTtoSO
        SBtoSO
        custName
        custTeam
        leadtime
        priority
        addon
        project
        shipdays
        internalNote
        soNumber
        itemize
        norrevo
        stockdoor
        fabstockdoor
        heavy_thin
        unit_glass
        fab_nofab
        sqft_heavy
        sqft_thin
        glassProd
        branchDel
        lites
        rma
        drType
        hngSide
        ripped
        villages
        quantity
        weight
        cpu
        custRt
        custRtN
        prodPrint
        glasPrint
        shipFrom
        ripPrint
        pcPrint
        temperAt
        rmaNote
        built
        cxlReason
        ovRide
        CustAddrId
        ProdDetail
        addressTxt
        convertRef
        _open1_int
        terms
        unitRt
        unitRtN
        shipped
        active
        hdwPrint
        pcStatus
        pcDeliv
        pcRetrn
        AGM
        _lastField
    End Enum

    ''' <summary>
    ''' Colour codes, with none at 0 as the unset value.
    ''' </summary>
    Public Enum clrCode
        none
        sil
        bn
        orb
        pn
        mb
        bb
        sb
        pl
        da
    End Enum

    Public Enum gridPrice
        Part
        Desc
        Price
    End Enum

    Public Enum DxfData
        SerialNum
        FileName
    End Enum

    Public Enum attachData
        SerialNum
        FileName
        DateAdded
    End Enum

    Public Enum crossref
        itemid
        description
        USH
        CRL
        groupCode
    End Enum

    ''' <summary>
    ''' Positions of customer fields. _last, as the final member, equals the count of fields before
    ''' it.
    ''' </summary>
    Public Enum CustData
        number
        customer
        company
        location
        route
        itemize
        contact
        email
        atlantic
        gulf
        heavy
        pacific
        direct
        team
        hybrid
        shipping
        village
        rtNum
        terms
        newAccount
        surcharge
        AGM
        _last
    End Enum

    ''' <summary>
    ''' Positions of customer address fields; _last again equals the field count.
    ''' </summary>
    Public Enum CustAdr
        custId
        adrId
        seq
        adr1
        adr2
        adr3
        adrCity
        adrSt
        adrZip
        _last
    End Enum

    ''' <summary>
    ''' Positions of fields in a row the enum names TmpData; the values run from 0 upward in
    ''' declared order.
    ''' </summary>
    Public Enum TmpData
        configID
        status
        qty
        custName
        temperAt
        shipFrom
        glass
        sqft_heavy
        sqft_thin
        fab_noFab
        norrevo
        rma1
        rma2
        project
        tid
        glProd
        brDel
        prnt
        dxf
        ready
        orderDate
    End Enum

    ''' <summary>
    ''' Item group codes, numbered from 0 in declared order. Regional pairs such as
    ''' AtlMetal/AtlOther follow the general groups.
    ''' </summary>
    Public Enum grpCode
        clamp
        hinge
        handle
        metals
        polycarb
        other
        AtlMetal
        AtlOther
        GulMetal
        GulOther
        Euro
    End Enum
#End Region

End Module
