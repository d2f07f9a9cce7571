' Stand-in for SQL Server: rewrites the T-SQL that the program (and src/Database/*.sql) sends into SQLite.
' String literals are set aside first, so every rule below works on code only.
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>One statement after rewriting: an optional SELECT run first (OUTPUT deleted.*), then the main one.</summary>
Public Class Rewritten
    Public Pre As String
    Public Main As String
    Public Kind As String          ' SELECT, INSERT, UPDATE, DELETE or other first word
End Class

Public Class TSql
    Const RO As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    Private ReadOnly lits As New List(Of String)      ' literal texts with their quotes
    Private ReadOnly wide As New List(Of Boolean)     ' N'...' literal
    Private ReadOnly paramKinds As IDictionary(Of String, String)

    Sub New(Optional kinds As IDictionary(Of String, String) = Nothing)
        paramKinds = If(kinds, New Dictionary(Of String, String))
    End Sub

#Region "Literals"
    ''' <summary>Replaces each '...' (or N'...') by a placeholder and drops comments.</summary>
    Public Function Protect(sql As String) As String
        Dim sb As New StringBuilder, i = 0
        While i < sql.Length
            Dim c = sql(i)
            If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c AndAlso (i = 0 OrElse Not IsWord(sql(i - 1)))) Then
                Dim isN = c <> "'"c
                Dim j = If(isN, i + 2, i + 1)
                While j < sql.Length
                    If sql(j) = "'"c Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 2 : Continue While
                        Exit While
                    End If
                    j += 1
                End While
                lits.Add(sql.Substring(If(isN, i + 1, i), Math.Min(j, sql.Length - 1) - If(isN, i + 1, i) + 1))
                wide.Add(isN)
                sb.Append(ChrW(1)).Append(lits.Count - 1).Append(ChrW(2))
                i = j + 1
            ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, sql.Length, e + 2)
                sb.Append(" "c)
            ElseIf c = "["c Then
                Dim e = sql.IndexOf("]"c, i)
                If e < 0 Then e = sql.Length - 1
                sb.Append(sql, i, e - i + 1)
                i = e + 1
            Else
                sb.Append(c) : i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Public Function Restore(s As String) As String
        Return Regex.Replace(s, "\x01(\d+)\x02", Function(m) lits(CInt(m.Groups(1).Value)))
    End Function

    ''' <summary>The text of a literal placeholder without quotes, or Nothing.</summary>
    Public Function LitText(s As String) As String
        Dim m = Regex.Match(s.Trim(), "^\x01(\d+)\x02$")
        If Not m.Success Then Return Nothing
        Dim t = lits(CInt(m.Groups(1).Value))
        Return t.Substring(1, t.Length - 2).Replace("''", "'")
    End Function

    Private Shared Function IsWord(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c
    End Function
#End Region

#Region "Statements"
    ''' <summary>Splits a protected batch at top-level semicolons.</summary>
    Public Shared Function SplitStatements(p As String) As List(Of String)
        Dim res As New List(Of String), depth = 0, start = 0
        For i = 0 To p.Length - 1
            If p(i) = "("c Then depth += 1
            If p(i) = ")"c Then depth -= 1
            ' Only semicolons split statements, so statements that SQL Server would accept without
            ' a separator between them stay one statement here.
            If p(i) = ";"c AndAlso depth <= 0 Then res.Add(p.Substring(start, i - start)) : start = i + 1
        Next
        res.Add(p.Substring(start))
        Return res.Where(Function(s) s.Trim() <> "").ToList()
    End Function

    ''' <summary>Rewrites one protected statement; the result has its literals back.</summary>
    Public Function Rewrite(stmt As String) As Rewritten
        Dim s = " " & stmt.Trim() & " "
        s = Regex.Replace(s, "@\w+", Function(x) x.Value.ToLowerInvariant())            ' parameters bind case-insensitively
        s = Regex.Replace(s, "\b0x([0-9a-f]+)\b", "X'$1'", RO)                             ' binary literals
        s = Regex.Replace(s, "\bWITH\s*\(\s*NOLOCK\s*\)|\[?dbo\]?\.", " ", RO)
        s = Calls(s)
        s = Pivot(s)
        Dim r As New Rewritten With {.Kind = Regex.Match(s, "^\s*(\w+)").Groups(1).Value.ToUpperInvariant()}
        Dim m As Match
        ' SELECT TOP n -> LIMIT n
        m = Regex.Match(s, "^\s*SELECT\s+(DISTINCT\s+)?TOP\s*\(?\s*(\d+)\s*\)?\s", RO)
        ' Only a literal count is rewritten, so TOP with a variable, as TOP (@n), is left
        ' unchanged.
        If m.Success Then s = "SELECT " & m.Groups(1).Value & s.Substring(m.Length) & " LIMIT " & m.Groups(2).Value
        ' DELETE [TOP(n)] [FROM] t [OUTPUT deleted.c] [WHERE ...]
        m = Regex.Match(s, "^\s*DELETE\s+(?:TOP\s*\(\s*(\d+)\s*\)\s*)?(?:FROM\s+)?(\S+)\s*(?:OUTPUT\s+(.*?))?\s*(?:\bWHERE\b(.*))?$", RO)
        If r.Kind = "DELETE" AndAlso m.Success AndAlso (m.Groups(1).Success OrElse m.Groups(3).Success) Then
            Dim t = m.Groups(2).Value, where = If(m.Groups(4).Success, " WHERE " & m.Groups(4).Value, "")
            s = "DELETE FROM " & t
            If m.Groups(1).Success Then
                s &= " WHERE rowid IN (SELECT rowid FROM " & t & where & " LIMIT " & m.Groups(1).Value & ")"
            Else
                s &= where
            End If
            If m.Groups(3).Success Then s &= " RETURNING " & OutCols(m.Groups(3).Value)
        End If
        ' UPDATE t SET ... OUTPUT deleted.c|inserted.c [WHERE ...]
        m = Regex.Match(s, "^\s*UPDATE\s+(\S+)\s+SET\s+(.*?)\s+OUTPUT\s+(.*?)\s*(?:\bWHERE\b(.*))?$", RO)
        If m.Success Then
            Dim where = If(m.Groups(4).Success, " WHERE " & m.Groups(4).Value, "")
            s = "UPDATE " & m.Groups(1).Value & " SET " & m.Groups(2).Value & where
            If Regex.IsMatch(m.Groups(3).Value, "\bdeleted\.", RO) Then
                r.Pre = Restore("SELECT " & OutCols(m.Groups(3).Value) & " FROM " & m.Groups(1).Value & where)
            Else
                s &= " RETURNING " & OutCols(m.Groups(3).Value)
            End If
        End If
        ' INSERT INTO t (cols) OUTPUT inserted.c VALUES|SELECT ...
        m = Regex.Match(s, "^\s*INSERT\s+(?:INTO\s+)?(\S+)\s*(\([^)]*\))?\s*OUTPUT\s+(.*?)\s+((?:VALUES|SELECT)\b.*)$", RO)
        If m.Success Then s = "INSERT INTO " & m.Groups(1).Value & " " & m.Groups(2).Value & " " & m.Groups(4).Value & " RETURNING " & OutCols(m.Groups(3).Value)
        r.Main = Restore(s.Trim())
        Return r
    End Function

    Private Shared Function OutCols(s As String) As String
        Return Regex.Replace(s, "\b(deleted|inserted)\.", "", RO).Trim()
    End Function

    ''' <summary>FROM (sub) t PIVOT (agg(v) FOR k IN ([a],[b])) AS p  ->  conditional aggregation grouped by the other columns.</summary>
    Private Function Pivot(s As String) As String
        Dim m = Regex.Match(s, "FROM\s*\((.*)\)\s*(?:AS\s+)?(\w+)\s+PIVOT\s*\(\s*(\w+)\s*\(\s*\[?(\w+)\]?\s*\)\s*FOR\s+\[?(\w+)\]?\s+IN\s*\((.*?)\)\s*\)\s*(?:AS\s+)?(\w+)", RO)
        If Not m.Success Then Return s
        Dim v = m.Groups(4).Value, k = m.Groups(5).Value
        Dim sel = Regex.Match(m.Groups(1).Value, "^\s*SELECT\s+(.*?)\s+FROM\s", RO).Groups(1).Value
        Dim groups As New List(Of String)
        For Each item In SplitArgs(sel)
            Dim a = Regex.Match(item, "\s+AS\s+(.+)$", RO)
            Dim name = If(a.Success, If(LitText(a.Groups(1).Value), a.Groups(1).Value), Regex.Replace(item, "^.*\.", ""))
            name = name.Trim().Trim("["c, "]"c, """"c)
            If Not name.Equals(v, StringComparison.OrdinalIgnoreCase) AndAlso Not name.Equals(k, StringComparison.OrdinalIgnoreCase) Then groups.Add("[" & name & "]")
        Next
        Dim cols = SplitArgs(m.Groups(6).Value).Select(Function(c) c.Trim().Trim("["c, "]"c)).
            Select(Function(c) String.Format("{0}(CASE WHEN [{1}] = '{2}' THEN [{3}] END) AS [{2}]", m.Groups(3).Value, k, c.Replace("'", "''"), v))
        Dim g = String.Join(", ", groups)
        Return s.Substring(0, m.Index) & "FROM (SELECT " & If(g = "", "", g & ", ") & String.Join(", ", cols) &
            " FROM (" & m.Groups(1).Value & ") AS " & m.Groups(2).Value & If(g = "", "", " GROUP BY " & g) & ") AS " & m.Groups(7).Value & s.Substring(m.Index + m.Length)
    End Function
#End Region

#Region "Functions"
    ''' <summary>Rewrites the T-SQL built-in calls, innermost arguments first.</summary>
    Public Function Calls(s As String) As String
        Dim sb As New StringBuilder, i = 0
        While i < s.Length
            If IsWord(s(i)) AndAlso (i = 0 OrElse (Not IsWord(s(i - 1)) AndAlso s(i - 1) <> "."c)) Then
                Dim j = i
                While j < s.Length AndAlso IsWord(s(j)) : j += 1 : End While
                Dim name = s.Substring(i, j - i).ToUpperInvariant()
                Dim k = j
                While k < s.Length AndAlso Char.IsWhiteSpace(s(k)) : k += 1 : End While
                If k < s.Length AndAlso s(k) = "("c AndAlso IsFunc(name) Then
                    Dim e = CloseParen(s, k)
                    Dim args = SplitArgs(s.Substring(k + 1, e - k - 1)).Select(Function(a) Calls(a)).ToList()
                    sb.Append(Func(name, args))
                    i = e + 1
                    Continue While
                End If
                sb.Append(s, i, j - i) : i = j
            Else
                sb.Append(s(i)) : i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    Private Shared ReadOnly Names As New HashSet(Of String)(
        {"LEFT", "RIGHT", "LEN", "ISNULL", "CHARINDEX", "GETDATE", "DATEADD", "DATEPART", "YEAR", "MONTH", "DAY",
         "CAST", "CONVERT", "TRY_CONVERT", "TRY_CAST", "HASHBYTES"})

    Private Shared Function IsFunc(n As String) As Boolean
        Return Names.Contains(n)
    End Function

    Private Function Func(name As String, a As List(Of String)) As String
        Select Case name
            Case "LEFT" : Return String.Format("substr({0},1,{1})", a(0), a(1))
            Case "RIGHT" : Return String.Format("substr({0},-({1}))", a(0), a(1))
            Case "LEN" : Return String.Format("length(rtrim({0}))", a(0))
            Case "ISNULL" : Return String.Format("ifnull({0},{1})", a(0), a(1))
            ' A third argument, SQL Server's start position, is ignored, and instr compares
            ' case-sensitively whatever the collation.
            Case "CHARINDEX" : Return String.Format("instr({1},{0})", a(0), a(1))
            Case "GETDATE" : Return "(ts_now() COLLATE DT)"
            Case "DATEADD" : Return String.Format("(ts_dateadd('{0}',{1},{2}) COLLATE DT)", a(0).Trim(), a(1), a(2))
            Case "DATEPART" : Return String.Format("ts_datepart('{0}',{1})", a(0).Trim(), a(1))
            Case "YEAR", "MONTH", "DAY" : Return String.Format("ts_datepart('{0}',{1})", name, a(0))
            Case "CAST", "TRY_CAST"
                Dim m = Regex.Match(a(0), "^(.*)\s+AS\s+(.+?)\s*$", RO)
                Return Convert(m.Groups(2).Value, m.Groups(1).Value, Nothing, name = "TRY_CAST")
            Case "CONVERT", "TRY_CONVERT"
                Return Convert(a(0), a(1), If(a.Count > 2, a(2).Trim(), Nothing), name = "TRY_CONVERT")
            Case "HASHBYTES"
                Dim x = a(1).Trim()
                Dim isWide = (Regex.IsMatch(x, "^\x01\d+\x02$") AndAlso wide(CInt(x.Trim(ChrW(1), ChrW(2))))) OrElse
                             (x.StartsWith("@") AndAlso paramKinds.ContainsKey(x) AndAlso paramKinds(x) = "nvarchar")
                Return String.Format("ts_hash({0},{1},{2})", a(0), x, If(isWide, 1, 0))
        End Select
        Return name & "(" & String.Join(",", a) & ")"
    End Function

    ''' <summary>CAST/CONVERT to a T-SQL type; dates become ISO text with the DT collation.</summary>
    Private Function Convert(type As String, x As String, style As String, tryIt As Boolean) As String
        Dim t = Regex.Match(type.Trim().Trim("["c, "]"c), "^\w+").Value.ToUpperInvariant()
        Select Case t
            Case "DATE" : Return String.Format("(ts_date({0},{1}) COLLATE DT)", x, If(tryIt, 1, 0))
            Case "DATETIME", "DATETIME2", "SMALLDATETIME" : Return String.Format("(ts_dt({0},{1}) COLLATE DT)", x, If(tryIt, 1, 0))
            Case "VARCHAR", "NVARCHAR", "CHAR", "NCHAR"
                If style IsNot Nothing Then Return String.Format("ts_fmt({0},{1})", x, style)
                ' Lengths such as VARCHAR(5) are dropped, so nothing is cut short, while SQL
                ' Server truncates to the length and uses 30 when CAST or CONVERT gives none.
                Return String.Format("CAST({0} AS TEXT)", x)
            ' CAST(5 AS BIT) stays 5 here, where SQL Server gives 1 for any nonzero value.
            Case "INT", "BIGINT", "SMALLINT", "TINYINT", "BIT" : Return String.Format("CAST({0} AS INTEGER)", x)
            ' REAL becomes SQLite's 8-byte REAL, which keeps more digits than SQL Server's 4-byte
            ' real.
            Case "FLOAT", "REAL" : Return String.Format("CAST({0} AS REAL)", x)
            Case "DECIMAL", "NUMERIC", "MONEY"
                Dim sc = Regex.Match(type, ",\s*(\d+)").Groups(1).Value
                ' Decimals pass through an 8-byte floating value, so digits beyond about 15
                ' significant ones are lost where SQL Server keeps exact decimals; the scale
                ' defaults to 0, or 4 for MONEY, as on SQL Server.
                Return String.Format("round(CAST({0} AS REAL),{1})", x, If(sc = "", If(t = "MONEY", "4", "0"), sc))
            Case "VARBINARY", "BINARY" : Return String.Format("CAST({0} AS BLOB)", x)
        End Select
        ' Other target types, such as UNIQUEIDENTIFIER or TIME, throw here although SQL Server
        ' converts to them.
        Throw New NotSupportedException("Type " & type & " is not supported by CONVERT/CAST.")
    End Function

    Public Shared Function CloseParen(s As String, open As Integer) As Integer
        Dim depth = 0
        For i = open To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then depth -= 1 : If depth = 0 Then Return i
        Next
        Throw New FormatException("Unbalanced parentheses.")
    End Function

    Public Shared Function SplitArgs(s As String) As List(Of String)
        Dim res As New List(Of String), depth = 0, start = 0
        For i = 0 To s.Length - 1
            If s(i) = "("c Then depth += 1
            If s(i) = ")"c Then depth -= 1
            If s(i) = ","c AndAlso depth = 0 Then res.Add(s.Substring(start, i - start)) : start = i + 1
        Next
        If s.Trim() <> "" Then res.Add(s.Substring(start))
        Return res
    End Function
#End Region

End Class
