' Stand-in for SQL Server: one SQLite database per served port. Builds the database from the T-SQL DDL
' of src/Database/*.sql, runs rewritten statements and types each result column as SQL Server would.
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

Public Class Param
    Public Name As String
    Public Kind As String      ' int bigint bit real float decimal datetime nvarchar varchar varbinary null
    Public Value As Object
End Class

Public Class Col
    Public Name As String
    Public Type As String      ' int bigint bit real float decimal datetime nvarchar varbinary
    Public Prec As Byte = 18
    Public Scale As Byte
End Class

Public Class Result
    Public Cols As List(Of Col)
    Public Rows As New List(Of Object())
    Public Count As Long
    Public Cmd As Integer      ' TDS curcmd: C1 select, C3 insert, C4 delete, C5 update
    Public ErrNumber As Integer
    Public ErrMessage As String
End Class

Public Class Engine
    Private ReadOnly con As SqliteConnection
    Public ReadOnly Label As String

    Sub New(file As String, schemaDir As String, label As String)
        Me.Label = label
        Dim isNew = Not IO.File.Exists(file)
        con = New SqliteConnection("Data Source=" & file & ";Pooling=False")
        con.Open()
        Raw("PRAGMA journal_mode=WAL; PRAGMA synchronous=NORMAL;")
        con.CreateCollation("CI", Function(a, b) String.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), CultureInfo.InvariantCulture, CompareOptions.IgnoreCase))
        con.CreateCollation("DT", AddressOf Dates.Compare)
        con.CreateFunction("ts_now", Function() Dates.Iso(DateTime.Now))
        con.CreateFunction("ts_dt", Function(x As Object, t As Long) Dates.Conv(x, t <> 0, False))
        con.CreateFunction("ts_date", Function(x As Object, t As Long) Dates.Conv(x, t <> 0, True))
        con.CreateFunction("ts_fmt", Function(x As Object, style As Long) Dates.Fmt(x, style))
        con.CreateFunction("ts_dateadd", Function(u As String, n As Object, x As Object) Dates.Add(u, n, x))
        con.CreateFunction("ts_datepart", Function(u As String, x As Object) Dates.Part(u, x))
        con.CreateFunction("ts_hash", Function(alg As String, x As Object, w As Long) Hash(alg, x, w <> 0))
        If isNew Then
            Dim n = 0
            For Each f In Directory.GetFiles(schemaDir, "*.sql").OrderBy(Function(x) x, StringComparer.Ordinal)
                n += Ddl.Run(Me, IO.File.ReadAllText(f), Path.GetFileName(f))
            Next
            Console.WriteLine("{0}: created {1} from {2} ({3} statements failed)", label, file, schemaDir, n)
        End If
    End Sub

    Private Shared Function Hash(alg As String, x As Object, isWide As Boolean) As Object
        If x Is Nothing OrElse TypeOf x Is DBNull Then Return Nothing
        Dim bytes = If(TypeOf x Is Byte(), CType(x, Byte()), If(isWide, Encoding.Unicode, Encoding.GetEncoding(1252)).GetBytes(CStr(x)))
        Select Case alg.ToUpperInvariant()
            Case "SHA2_512" : Return SHA512.HashData(bytes)
            Case "SHA2_256" : Return SHA256.HashData(bytes)
            Case "SHA1" : Return SHA1.HashData(bytes)
            Case "MD5" : Return MD5.HashData(bytes)
        End Select
        ' MD2, MD4 and SHA, which SQL Server's HASHBYTES also accepts, end here in a
        ' NotSupportedException.
        Throw New NotSupportedException("HASHBYTES algorithm " & alg)
    End Function

    ''' <summary>Runs raw SQLite text (schema building).</summary>
    Public Sub Raw(sql As String)
        SyncLock con
            Using c = con.CreateCommand()
                c.CommandText = sql
                c.ExecuteNonQuery()
            End Using
        End SyncLock
    End Sub

    ''' <summary>Runs a T-SQL batch. Stops at the first failing statement, which ends in an error result.</summary>
    Public Function Execute(batch As String, params As List(Of Param)) As List(Of Result)
        Dim res As New List(Of Result)
        Dim kinds = params.GroupBy(Function(p) p.Name.ToLowerInvariant()).ToDictionary(Function(g) g.Key, Function(g) g.First().Kind)
        Dim rw As New TSql(kinds)
        SyncLock con
            For Each stmt In TSql.SplitStatements(rw.Protect(batch))
                Dim r As Rewritten = Nothing
                Try
                    r = rw.Rewrite(stmt)
                    res.Add(Run(r, params))
                Catch ex As Exception
                    Dim e = ToError(ex)
                    Dim v = Regex.Match(e.ErrMessage, """(@\w+)""")   ' the variable as the batch spells it
                    If e.ErrNumber = 137 AndAlso v.Success Then e.ErrMessage = e.ErrMessage.Replace(v.Value, """" & Regex.Match(batch, Regex.Escape(v.Groups(1).Value) & "\b", RegexOptions.IgnoreCase).Value & """")
                    res.Add(e)
                    Program.LogReject(Label, rw.Restore(stmt).Trim(), If(r Is Nothing, "", r.Main), e.ErrMessage)
                    ' The rest of the batch is dropped after the first error, whereas SQL Server
                    ' with XACT_ABORT off carries on after statement-level errors such as a
                    ' duplicate key.
                    Exit For
                End Try
            Next
        End SyncLock
        Return res
    End Function

    Private Function Run(r As Rewritten, params As List(Of Param)) As Result
        Dim res As New Result With {.Cmd = If(r.Kind = "INSERT", &HC3, If(r.Kind = "DELETE", &HC4, If(r.Kind = "UPDATE", &HC5, &HC1)))}
        Using tx = con.BeginTransaction()
            If r.Pre IsNot Nothing Then Query(r.Pre, params, res, tx)
            Dim n = Query(r.Main, params, If(r.Pre Is Nothing, res, Nothing), tx)
            res.Count = If(r.Kind = "SELECT", res.Rows.Count, n)
            tx.Commit()
        End Using
        Return res
    End Function

    ''' <summary>Runs one SQLite statement; a result set (if any, and if res is given) goes into res. Returns rows changed.</summary>
    Private Function Query(sql As String, params As List(Of Param), res As Result, tx As SqliteTransaction) As Integer
        Using c = con.CreateCommand()
            c.Transaction = tx
            c.CommandText = sql
            For Each name In Regex.Matches(sql, "'(?:[^']|'')*'|@\w+").Select(Function(m) m.Value).Where(Function(v) v.StartsWith("@")).Distinct()   ' not inside a string
                Dim p = params.FirstOrDefault(Function(x) x.Name.Equals(name, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then Throw New TdsError(137, String.Format("Must declare the scalar variable ""{0}"".", name))
                c.Parameters.AddWithValue(name, If(p.Value, DBNull.Value))
            Next
            Using rd = c.ExecuteReader()
                If rd.FieldCount > 0 AndAlso res IsNot Nothing Then
                    Dim decl(rd.FieldCount - 1) As String
                    For i = 0 To rd.FieldCount - 1
                        Try : decl(i) = rd.GetDataTypeName(i) : Catch : End Try
                    Next
                    While rd.Read()
                        Dim row(rd.FieldCount - 1) As Object
                        rd.GetValues(row)
                        res.Rows.Add(row)
                    End While
                    res.Cols = Enumerable.Range(0, rd.FieldCount).Select(Function(i) TypeColumn(rd.GetName(i), decl(i), res.Rows, i)).ToList()
                    For Each row In res.Rows
                        For i = 0 To row.Length - 1 : row(i) = Coerce(row(i), res.Cols(i)) : Next
                    Next
                Else
                    While rd.Read() : End While
                End If
                Return Math.Max(rd.RecordsAffected, 0)
            End Using
        End Using
    End Function

    Private Shared ReadOnly IsoRx As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d(\.\d+)?$")

    ''' <summary>The column's SQL Server type: from its declared type (the schema), else from its values.</summary>
    Private Shared Function TypeColumn(name As String, decl As String, rows As List(Of Object()), i As Integer) As Col
        ' SQL Server gives an expression without alias no name; SQLite names it by its text
        Dim c As New Col With {.Name = If(Regex.IsMatch(name, "[()+*/|=<>'""]|\s-\s|^-?[\d.]+$"), "", name)}
        Dim d = If(decl, "").ToUpperInvariant()
        Dim m = Regex.Match(d, "^DECIMAL_(\d+)_(\d+)$")
        If m.Success Then
            c.Type = "decimal" : c.Prec = CByte(m.Groups(1).Value) : c.Scale = CByte(m.Groups(2).Value)
            Return c
        End If
        Select Case d
            Case "INT" : c.Type = "int"
            Case "BIGINT" : c.Type = "bigint"
            Case "BIT" : c.Type = "bit"
            Case "FLOAT" : c.Type = "float"
            Case "REAL4" : c.Type = "real"
            Case "DATETIME", "DATE" : c.Type = "datetime"
            Case "NVARCHAR" : c.Type = "nvarchar"
            Case "VARBINARY" : c.Type = "varbinary"
            Case Else
                Dim vals = rows.Select(Function(r) r(i)).Where(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull).ToList()
                If vals.Count = 0 Then
                    ' A column with no declared type and no non-null value is reported as nvarchar
                    ' (int when SQLite declares it INTEGER), whatever type SQL Server would give
                    ' the expression.
                    c.Type = If(d = "INTEGER", "int", "nvarchar")
                ElseIf vals.All(Function(v) TypeOf v Is Long) Then
                    ' Untyped columns are typed from the fetched values, so one query can report
                    ' int on one run and bigint or float on another, while SQL Server types a
                    ' column by its expression alone.
                    c.Type = If(vals.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "int", "bigint")
                ElseIf vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then
                    c.Type = "float"
                ElseIf vals.All(Function(v) TypeOf v Is Byte()) Then
                    c.Type = "varbinary"
                ElseIf vals.All(Function(v) TypeOf v Is String AndAlso IsoRx.IsMatch(CStr(v))) Then
                    c.Type = "datetime"
                Else
                    c.Type = "nvarchar"
                End If
        End Select
        Return c
    End Function

    ''' <summary>Turns a SQLite value into the .NET value of the column's type (DBNull for NULL).</summary>
    Private Shared Function Coerce(v As Object, c As Col) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Dim inv = CultureInfo.InvariantCulture
        Dim num As Double
        Dim isNum = TypeOf v Is Long OrElse TypeOf v Is Double OrElse (TypeOf v Is String AndAlso Double.TryParse(CStr(v), NumberStyles.Float, inv, num))
        If TypeOf v Is Long OrElse TypeOf v Is Double Then num = System.Convert.ToDouble(v)
        If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then isNum = True : num = 0
        Select Case c.Type
            Case "int", "bigint"
                If TypeOf v Is Long Then Return If(c.Type = "int", CObj(CInt(v)), v)
                ' Text that does not read as a number gives NULL here, where SQL Server fails the
                ' conversion with an error.
                If Not isNum Then Return DBNull.Value
                Return If(c.Type = "int", CObj(CInt(Math.Truncate(num))), CLng(Math.Truncate(num)))
            Case "bit"
                If TypeOf v Is String AndAlso Not isNum Then Return CStr(v).Trim().Equals("true", StringComparison.OrdinalIgnoreCase)
                Return num <> 0
            Case "float" : Return If(isNum, CObj(num), DBNull.Value)
            Case "real" : Return If(isNum, CObj(CSng(num)), DBNull.Value)
            Case "decimal"
                If TypeOf v Is String AndAlso isNum Then Return Math.Round(Decimal.Parse(CStr(v).Trim(), NumberStyles.Float, inv), c.Scale, MidpointRounding.AwayFromZero)
                Return If(isNum, CObj(Math.Round(CDec(num), c.Scale, MidpointRounding.AwayFromZero)), DBNull.Value)
            Case "datetime"
                Dim d = Dates.Parse(v)
                Return If(d.HasValue, CObj(d.Value), DBNull.Value)
            Case "varbinary"
                ' Text becomes UTF-8 bytes here, while SQL Server converts nvarchar to varbinary
                ' as UTF-16 little-endian, two bytes per character.
                Return If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(System.Convert.ToString(v, inv)))
        End Select
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", inv)
        If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
        Return System.Convert.ToString(v, inv)
    End Function

    ''' <summary>SQLite errors in SQL Server's words (number and message) where the kind is known.</summary>
    Private Shared Function ToError(ex As Exception) As Result
        If TypeOf ex Is TdsError Then Return New Result With {.ErrNumber = CType(ex, TdsError).Number, .ErrMessage = ex.Message}
        Dim msg = ex.Message
        Dim m = Regex.Match(msg, "SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        If m.Success Then msg = m.Groups(1).Value
        Dim num = 102
        m = Regex.Match(msg, "no such table: (\S+)")
        If m.Success Then num = 208 : msg = String.Format("Invalid object name '{0}'.", m.Groups(1).Value)
        m = Regex.Match(msg, "no such column: (\S+)")
        If m.Success Then num = 207 : msg = String.Format("Invalid column name '{0}'.", m.Groups(1).Value)
        ' Every UNIQUE failure is reported as a PRIMARY KEY violation with number 2627, while SQL
        ' Server names the actual constraint and gives 2601 for a unique index.
        If msg.Contains("UNIQUE constraint failed") Then num = 2627 : msg = "Violation of PRIMARY KEY constraint. Cannot insert duplicate key (" & msg & ")."
        If msg.StartsWith("Conversion failed") Then num = 241
        Return New Result With {.ErrNumber = num, .ErrMessage = msg}
    End Function
End Class

Public Class TdsError
    Inherits Exception
    Public ReadOnly Number As Integer
    Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>Dates as SQL Server reads them: US text (M/d/yyyy h:mm:ss tt, MM/dd/yy with the 2049 cut-off), ISO text.
''' Stored as ISO text "yyyy-MM-dd HH:mm:ss[.fff]"; the DT collation compares them as dates.</summary>
Public NotInheritable Class Dates
    Private Shared ReadOnly Us As CultureInfo = MakeUs()
    Private Shared ReadOnly Formats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
        "M/d/yyyy h:mm:ss tt", "M/d/yyyy h:mm tt", "M/d/yyyy H:mm:ss", "M/d/yyyy H:mm", "M/d/yyyy", "M/d/yy h:mm:ss tt", "M/d/yy H:mm:ss", "M/d/yy", "yyyyMMdd", "M-d-yyyy"}
    Private Shared ReadOnly Cache As New Dictionary(Of String, DateTime?)

    Private Shared Function MakeUs() As CultureInfo
        Dim c = CType(CultureInfo.GetCultureInfo("en-US").Clone(), CultureInfo)
        c.Calendar.TwoDigitYearMax = 2049
        c.DateTimeFormat.Calendar.TwoDigitYearMax = 2049
        Return c
    End Function

    Public Shared Function Parse(v As Object) As DateTime?
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is DateTime Then Return CDate(v)
        Dim s = System.Convert.ToString(v, CultureInfo.InvariantCulture).Trim()
        SyncLock Cache
            Dim r As DateTime? = Nothing
            If Cache.TryGetValue(s, r) Then Return r
            Dim d As DateTime
            If s = "" Then
                r = New DateTime(1900, 1, 1)
            ElseIf DateTime.TryParseExact(s, Formats, Us, DateTimeStyles.AllowWhiteSpaces, d) OrElse DateTime.TryParse(s, Us, DateTimeStyles.AllowWhiteSpaces, d) Then
                r = d
            End If
            If Cache.Count > 100000 Then Cache.Clear()
            Cache(s) = r
            Return r
        End SyncLock
    End Function

    Public Shared Function Iso(d As DateTime) As String
        ' Milliseconds are kept as given, while SQL Server's datetime rounds them to steps of
        ' .000, .003 and .007 seconds.
        Return d.ToString(If(d.Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>CONVERT/CAST to datetime or date; an unreadable text fails as on SQL Server, or gives NULL for TRY_CONVERT.</summary>
    Public Shared Function Conv(x As Object, tryIt As Boolean, dateOnly As Boolean) As Object
        If x Is Nothing OrElse TypeOf x Is DBNull Then Return Nothing
        Dim d = Parse(x)
        If Not d.HasValue Then
            If tryIt Then Return Nothing
            Throw New TdsError(241, "Conversion failed when converting date and/or time from character string.")
        End If
        Return Iso(If(dateOnly, d.Value.Date, d.Value))
    End Function

    Public Shared Function Fmt(x As Object, style As Long) As Object
        Dim d = Parse(x)
        If Not d.HasValue Then Return If(x Is Nothing OrElse TypeOf x Is DBNull, Nothing, System.Convert.ToString(x, CultureInfo.InvariantCulture))
        Select Case style
            Case 1 : Return d.Value.ToString("MM/dd/yy", CultureInfo.InvariantCulture)
            Case 101 : Return d.Value.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)
            Case 23 : Return d.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Case 120 : Return d.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Select
        ' Any style other than 1, 101, 23 and 120 gets this text, while SQL Server has its own
        ' output for each other style and, for style 0, pads day and hour to two characters with a
        ' space.
        Return d.Value.ToString("MMM d yyyy h:mmtt", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Unit(u As String) As String
        Select Case u.Trim().ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "month", "mm", "m" : Return "month"
            ' dayofyear, dy and y are grouped with day, so DATEPART with them gives the day of the
            ' month here, not SQL Server's day of the year.
            Case "day", "dd", "d", "dayofyear", "dy", "y" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case "weekday", "dw" : Return "weekday"
        End Select
        ' Other units that SQL Server accepts, such as quarter and millisecond, throw here.
        Throw New NotSupportedException("Date part " & u)
    End Function

    Public Shared Function Add(u As String, n As Object, x As Object) As Object
        Dim d = Parse(x)
        If Not d.HasValue OrElse n Is Nothing OrElse TypeOf n Is DBNull Then Return Nothing
        ' CInt rounds a fractional count to the nearest even integer, while SQL Server's DATEADD
        ' truncates it: 3.5 days adds 4 here but 3 there.
        Dim k = CInt(n)
        Select Case Unit(u)
            Case "year" : Return Iso(d.Value.AddYears(k))
            Case "month" : Return Iso(d.Value.AddMonths(k))
            Case "week" : Return Iso(d.Value.AddDays(7 * k))
            Case "hour" : Return Iso(d.Value.AddHours(k))
            Case "minute" : Return Iso(d.Value.AddMinutes(k))
            Case "second" : Return Iso(d.Value.AddSeconds(k))
        End Select
        Return Iso(d.Value.AddDays(k))
    End Function

    Public Shared Function Part(u As String, x As Object) As Object
        Dim d = Parse(x)
        If Not d.HasValue Then Return Nothing
        Select Case Unit(u)
            Case "year" : Return CLng(d.Value.Year)
            Case "month" : Return CLng(d.Value.Month)
            Case "week" : Return CLng(CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d.Value, CalendarWeekRule.FirstDay, DayOfWeek.Sunday))
            Case "hour" : Return CLng(d.Value.Hour)
            Case "minute" : Return CLng(d.Value.Minute)
            Case "second" : Return CLng(d.Value.Second)
            Case "weekday" : Return CLng(d.Value.DayOfWeek) + 1
        End Select
        Return CLng(d.Value.Day)
    End Function

    ''' <summary>The DT collation: as dates where both sides read as dates, else as text ignoring case.</summary>
    Public Shared Function Compare(a As String, b As String) As Integer
        Dim x = Parse(a), y = Parse(b)
        If x.HasValue AndAlso y.HasValue Then Return x.Value.CompareTo(y.Value)
        Return String.Compare(a, b, StringComparison.OrdinalIgnoreCase)
    End Function
End Class
