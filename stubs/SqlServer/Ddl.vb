' Stand-in for SQL Server: turns the T-SQL schema scripts (src/Database/*.sql: CREATE TABLE with IDENTITY and
' DEFAULT GETDATE(), CREATE VIEW, seed INSERTs, GO separators) into a SQLite database.
' Declared types are kept as names the engine maps back to SQL Server types (INT, BIGINT, BIT, FLOAT, REAL4,
' DECIMAL_p_s, DATETIME, DATE, NVARCHAR, VARBINARY); text compares with collation CI, dates with DT.
Imports System.Text.RegularExpressions

Public Module Ddl
    Const RO As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    ''' <summary>Runs one schema script; returns the number of statements that failed (each is logged).</summary>
    Public Function Run(db As Engine, script As String, fileName As String) As Integer
        Dim failed = 0
        Dim rw As New TSql()
        Dim p = rw.Protect(script)
        For Each batch In Regex.Split(p, "^\s*GO\s*$", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            For Each part In TSql.SplitStatements(batch)
                For Each stmt In SplitAtKeywords(part)
                    Dim sql As String = Nothing
                    Try
                        sql = Translate(stmt, rw)
                        If sql IsNot Nothing Then db.Raw(sql)
                    Catch ex As Exception
                        failed += 1
                        Program.LogReject(db.Label, fileName & ": " & rw.Restore(stmt).Trim(), sql, ex.Message)
                    End Try
                Next
            Next
        Next
        Return failed
    End Function

    ''' <summary>Statements written one after another without ';' are split where a line starts a new one at depth 0.</summary>
    Private Function SplitAtKeywords(s As String) As List(Of String)
        Dim res As New List(Of String), start = 0
        For Each m As Match In Regex.Matches(s, "^[ \t]*(CREATE|INSERT|ALTER|DROP)\b", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Dim head = s.Substring(start, m.Index - start)
            If head.Trim() <> "" AndAlso s.Substring(0, m.Index).Count(Function(c) c = "("c) = s.Substring(0, m.Index).Count(Function(c) c = ")"c) Then
                res.Add(head) : start = m.Index
            End If
        Next
        res.Add(s.Substring(start))
        Return res.Where(Function(x) x.Trim() <> "").ToList()
    End Function

    ''' <summary>SQLite text for one protected T-SQL statement, or Nothing for statements with no SQLite meaning.</summary>
    Private Function Translate(stmt As String, rw As TSql) As String
        If Regex.IsMatch(stmt, "^\s*CREATE\s+TABLE\b", RO) Then Return Table(stmt, rw)
        ' These statements are dropped without running. A script's IF blocks, DROPs, EXECs and
        ' CREATE PROCEDURE, FUNCTION or TRIGGER statements therefore have no effect here, unlike
        ' on SQL Server.
        If Regex.IsMatch(stmt, "^\s*(SET|USE|PRINT|GRANT|IF|DROP|EXEC|DECLARE|CREATE\s+(DATABASE|PROC|PROCEDURE|FUNCTION|TRIGGER|LOGIN|USER|SCHEMA))\b", RO) Then Return Nothing
        Dim m = Regex.Match(stmt, "^\s*CREATE\s+(UNIQUE\s+)?(?:NON)?(?:CLUSTERED\s+)?INDEX\s+(\S+)\s+ON\s+(\S+)\s*(\([^)]*\))", RO)
        If m.Success Then Return rw.Restore(String.Format("CREATE {0}INDEX {1} ON {2} {3}", m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m.Groups(4).Value))
        stmt = Regex.Replace(stmt, "^\s*CREATE\s+OR\s+ALTER\s+VIEW", "CREATE VIEW", RO)
        Return rw.Rewrite(stmt).Main
    End Function

    Private Function Table(stmt As String, rw As TSql) As String
        Dim m = Regex.Match(stmt, "^\s*CREATE\s+TABLE\s+([^\s(]+)\s*\(", RO)
        Dim name = Regex.Replace(m.Groups(1).Value, "^\[?dbo\]?\.", "", RegexOptions.IgnoreCase).Trim("["c, "]"c)
        Dim open = m.Index + m.Length - 1
        Dim body = stmt.Substring(open + 1, TSql.CloseParen(stmt, open) - open - 1)
        Dim cols As New List(Of String), keys As New List(Of String), dates As New List(Of String)
        Dim identity As String = Nothing, seed = 1L
        Dim tail As New List(Of String)
        For Each item In TSql.SplitArgs(body)
            Dim k = Regex.Match(item, "^\s*(?:CONSTRAINT\s+\S+\s+)?(PRIMARY\s+KEY|UNIQUE)\s*(?:NON)?(?:CLUSTERED)?\s*\(([^)]*)\)", RO)
            If k.Success Then
                Dim list = Regex.Replace(k.Groups(2).Value, "\s+(ASC|DESC)\b", "", RegexOptions.IgnoreCase)
                keys.Add(If(k.Groups(1).Value.ToUpperInvariant().StartsWith("P"), "PRIMARY KEY", "UNIQUE") & " (" & list & ")")
                Continue For
            End If
            ' Table-level FOREIGN KEY, CHECK and other named constraints are left out, so SQL
            ' Server's referential and check rules are not enforced. Inline REFERENCES and CHECK
            ' on a column are lost too, because rest is only searched for the keywords below.
            If Regex.IsMatch(item, "^\s*(CONSTRAINT|FOREIGN|CHECK|INDEX)\b", RO) Then Continue For
            Dim c = Regex.Match(item, "^\s*(\[[^\]]+\]|""[^""]+""|\w+)\s+\[?(\w+)\]?\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?(.*)$", RO)
            Dim col = c.Groups(1).Value.Trim("["c, "]"c, """"c)
            Dim rest = c.Groups(5).Value
            Dim type = SqliteType(c.Groups(2).Value, c.Groups(3).Value, c.Groups(4).Value)
            Dim def = "[" & col & "] " & type
            Dim id = Regex.Match(rest, "\bIDENTITY\b(?:\s*\(\s*(-?\d+)\s*,\s*-?\d+\s*\))?", RO)
            If id.Success Then
                identity = col
                If id.Groups(1).Success Then seed = CLng(id.Groups(1).Value)
                ' The IDENTITY increment is ignored. SQLite's AUTOINCREMENT always steps by one,
                ' where SQL Server would use the declared increment.
                def = "[" & col & "] INTEGER PRIMARY KEY AUTOINCREMENT"
            ElseIf type = "NVARCHAR" Then
                def &= " COLLATE CI"
            ElseIf type.StartsWith("DATE") Then
                def &= " COLLATE DT" : dates.Add(col & If(type = "DATE", ":1", ":0"))
            End If
            If Regex.IsMatch(rest, "\bNOT\s+NULL\b", RO) Then def &= " NOT NULL"
            If Not id.Success AndAlso Regex.IsMatch(rest, "\bPRIMARY\s+KEY\b", RO) Then def &= " PRIMARY KEY"
            If Regex.IsMatch(rest, "\bUNIQUE\b", RO) Then def &= " UNIQUE"
            Dim d = Regex.Match(rest, "\bDEFAULT\s+(.+?)\s*(?=\b(?:NOT\s+NULL|NULL|PRIMARY|UNIQUE|CONSTRAINT|IDENTITY|CHECK|REFERENCES)\b|$)", RO)
            If d.Success Then
                Dim expr = d.Groups(1).Value.Trim()
                def &= If(Regex.IsMatch(expr, "GETDATE|CURRENT_TIMESTAMP|SYSDATETIME", RegexOptions.IgnoreCase),
                          " DEFAULT (datetime('now','localtime'))", " DEFAULT (" & rw.Restore(rw.Calls(expr)) & ")")
            End If
            cols.Add(def)
        Next
        ' the IDENTITY column is SQLite's row key; another key of the table stays unique
        If identity IsNot Nothing Then keys = keys.Select(Function(x) x.Replace("PRIMARY KEY", "UNIQUE")).ToList()
        Dim sql = "CREATE TABLE [" & name & "] (" & String.Join(", ", cols.Concat(keys)) & ");"
        If identity IsNot Nothing AndAlso seed <> 1 Then sql &= String.Format(" INSERT INTO sqlite_sequence (name, seq) VALUES ('{0}', {1});", name, seed - 1)
        If dates.Count > 0 Then
            ' SQL Server converts text written into a date column; these triggers store it as ISO text
            Dim sets = String.Join(", ", dates.Select(Function(x) String.Format("[{0}] = ts_{1}([{0}], 0)", x.Split(":"c)(0), If(x.EndsWith(":1"), "date", "dt"))))
            Dim names = String.Join(", ", dates.Select(Function(x) "[" & x.Split(":"c)(0) & "]"))
            sql &= String.Format(" CREATE TRIGGER [{0}_dt_i] AFTER INSERT ON [{0}] BEGIN UPDATE [{0}] SET {1} WHERE rowid = NEW.rowid; END;", name, sets)
            sql &= String.Format(" CREATE TRIGGER [{0}_dt_u] AFTER UPDATE OF {2} ON [{0}] BEGIN UPDATE [{0}] SET {1} WHERE rowid = NEW.rowid; END;", name, sets, names)
        End If
        Return rw.Restore(sql)
    End Function

    ''' <summary>The SQLite declared type that stands for a T-SQL column type.</summary>
    Private Function SqliteType(t As String, a1 As String, a2 As String) As String
        Select Case t.ToUpperInvariant()
            Case "INT", "SMALLINT", "TINYINT" : Return "INT"
            Case "BIGINT" : Return "BIGINT"
            Case "BIT" : Return "BIT"
            Case "FLOAT" : Return If(a1 <> "" AndAlso a1 <> "max" AndAlso CInt(a1) <= 24, "REAL4", "FLOAT")
            Case "REAL" : Return "REAL4"
            Case "DECIMAL", "NUMERIC" : Return String.Format("DECIMAL_{0}_{1}", If(a1 = "", "18", a1), If(a2 = "", "0", a2))
            Case "MONEY" : Return "DECIMAL_19_4"
            Case "SMALLMONEY" : Return "DECIMAL_10_4"
            Case "DATETIME", "DATETIME2", "SMALLDATETIME" : Return "DATETIME"
            Case "DATE" : Return "DATE"
            Case "BINARY", "VARBINARY", "IMAGE", "TIMESTAMP", "ROWVERSION" : Return "VARBINARY"
        End Select
        ' Any type not listed, and every declared length on a text type, ends as NVARCHAR without
        ' a limit. Values longer than SQL Server would accept are stored whole. SMALLINT and
        ' TINYINT likewise lose their narrower ranges as INT.
        Return "NVARCHAR"
    End Function
End Module
