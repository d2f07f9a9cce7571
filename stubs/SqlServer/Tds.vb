' Stand-in for SQL Server: the TDS 7.x wire protocol (PRELOGIN without encryption, LOGIN7, SQL batches,
' RPC sp_executesql) for one client connection; the statements themselves run in Engine.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

Public Class TdsSession
    Private ReadOnly client As TcpClient
    Private ReadOnly s As Stream
    Private ReadOnly db As Engine
    Private packetSize As Integer = 4096
    Private version As UInteger = &H74000004UI
    ' SQL_Latin1_General_CP1_CI_AS (LCID 0x0409, ignore case/kana/width, sort id 52: code page 1252)
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub New(c As TcpClient, db As Engine)
        client = c : s = c.GetStream() : Me.db = db
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim msg = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Dim w As New TdsWriter
                Select Case type
                    Case &H12 : Prelogin(w)
                    Case &H10 : Login(msg, w)
                    Case &H1 : Results(db.Execute(Encoding.Unicode.GetString(msg, SkipHeaders(msg), msg.Length - SkipHeaders(msg)), New List(Of Param)), w, False)
                    Case &H3 : Rpc(msg, w)
                    Case &H6 : w.Done(&HFD, &H20, 0, 0)                 ' attention: the batch already finished
                    Case &HE : w.Done(&HFD, 0, 0, 0)                    ' transaction manager: the program uses none
                    Case Else : Throw New IOException("TDS packet type " & type & " is not supported")
                End Select
                Send(w.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As Exception
            Console.Error.WriteLine("{0}: connection dropped: {1}", db.Label, ex)
        Finally
            client.Close()
        End Try
    End Sub

#Region "Packets"
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim hdr(7) As Byte
        Do
            If Not ReadFull(hdr) Then Return Nothing
            type = hdr(0)
            Dim buf((CInt(hdr(2)) << 8 Or hdr(3)) - 9) As Byte
            If Not ReadFull(buf) Then Return Nothing
            ms.Write(buf, 0, buf.Length)
            If (hdr(1) And 1) <> 0 Then Return ms.ToArray()   ' end of message (the reset-connection bits need nothing here)
        Loop
    End Function

    Private Function ReadFull(buf As Byte()) As Boolean
        Dim got = 0
        While got < buf.Length
            Dim n = s.Read(buf, got, buf.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    Private Sub Send(payload As Byte())
        If payload.Length = 0 Then Return
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, payload.Length - pos)
            Dim last = pos + n >= payload.Length
            ' The session id in every reply header is fixed at 51. SQL Server puts the
            ' connection's own session id there.
            Dim hdr As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 51, CByte(id And 255), 0}
            s.Write(hdr, 0, 8)
            s.Write(payload, pos, n)
            pos += n : id += 1
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub

    ''' <summary>Start of the data after ALL_HEADERS (TDS 7.2 and later).</summary>
    Private Function SkipHeaders(msg As Byte()) As Integer
        If (version >> 24) < &H72 OrElse msg.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(msg, 0)
        Return If(total >= 4 AndAlso total <= msg.Length, total, 0)
    End Function
#End Region

#Region "Login"
    Private Sub Prelogin(w As TdsWriter)
        Dim opts As Byte()() = {New Byte() {14, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim off = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1   ' VERSION, ENCRYPTION = NOT_SUP, INSTOPT ok, THREADID, MARS off
            w.B(i) : w.B(off >> 8) : w.B(off) : w.B(opts(i).Length >> 8) : w.B(opts(i).Length)
            off += opts(i).Length
        Next
        w.B(&HFF)
        For Each o In opts : w.Bytes(o) : Next
    End Sub

    ''' <summary>
    ''' No user name or password in the LOGIN7 is ever read, so every login succeeds here. SQL
    ''' Server checks the credentials and answers a bad login with error 18456.
    ''' </summary>
    Private Sub Login(msg As Byte(), w As TdsWriter)
        version = BitConverter.ToUInt32(msg, 4)
        Dim ps = BitConverter.ToInt32(msg, 8)
        Dim t As New TdsWriter
        ' The database change always reports master, whatever database the LOGIN7 asks for. SQL
        ' Server reports the database the login actually enters.
        t.B(1) : t.BVarchar("qe_creator") : t.BVarchar("master")
        w.Token(&HE3, t)
        t = New TdsWriter
        t.B(7) : t.B(5) : t.Bytes(Collation) : t.B(0)
        w.Token(&HE3, t)
        t = New TdsWriter
        t.B(1) : t.B(CInt(version >> 24)) : t.B(CInt(version >> 16)) : t.B(CInt(version >> 8)) : t.B(CInt(version))
        t.BVarchar("Microsoft SQL Server") : t.Bytes({14, 0, 7, &HD0})
        w.Token(&HAD, t)
        Dim newSize = If(ps >= 512 AndAlso ps <= 32767, ps, 4096)
        t = New TdsWriter
        t.B(4) : t.BVarchar(newSize.ToString()) : t.BVarchar(packetSize.ToString())
        w.Token(&HE3, t)
        w.Done(&HFD, 0, 0, 0)
        Send(w.ToArray())
        packetSize = newSize
        w.Clear()
    End Sub
#End Region

#Region "Requests"
    Private Sub Rpc(msg As Byte(), w As TdsWriter)
        Dim p = SkipHeaders(msg)
        Dim nameLen = BitConverter.ToUInt16(msg, p) : p += 2
        Dim proc As String
        If nameLen = &HFFFF Then
            Dim id = BitConverter.ToUInt16(msg, p) : p += 2
            proc = If(id = 10, "sp_executesql", "#" & id)
        Else
            proc = Encoding.Unicode.GetString(msg, p, nameLen * 2) : p += nameLen * 2
        End If
        p += 2   ' option flags
        Dim params As New List(Of Param)
        While p < msg.Length AndAlso msg(p) <> &HFF AndAlso msg(p) <> &H80 AndAlso msg(p) <> &HFE
            Dim n = msg(p) : p += 1
            Dim name = Encoding.Unicode.GetString(msg, p, n * 2) : p += n * 2 + 1   ' name, status flags
            Dim kind As String = Nothing
            Dim v = ReadValue(msg, p, kind)
            params.Add(New Param With {.Name = name, .Kind = kind, .Value = v})
        End While
        ' Every procedure other than sp_executesql is answered with error 2812 here. That includes
        ' system procedures such as sp_prepare, which SQL Server serves.
        If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse params.Count = 0 Then
            Program.LogReject(db.Label, "RPC " & proc, Nothing, "only sp_executesql is served")
            Results(New List(Of Result) From {New Result With {.ErrNumber = 2812, .ErrMessage = String.Format("Could not find stored procedure '{0}'.", proc)}}, w, True)
            Return
        End If
        Results(db.Execute(CStr(params(0).Value), params.Skip(1).Where(Function(x) x.Name.StartsWith("@")).ToList()), w, True)
    End Sub

    ''' <summary>One parameter value by its TYPE_INFO; Kind tells the SQL Server type the client sent.</summary>
    Private Shared Function ReadValue(b As Byte(), ByRef p As Integer, ByRef kind As String) As Object
        Dim t = b(p) : p += 1
        Dim n As Integer
        Select Case t
            Case &H26, &H68, &H6D, &H6F, &H6E      ' INTN BITN FLTN DATETIMN MONEYN
                p += 1 : n = b(p) : p += 1
            Case &H30 : n = 1                       ' fixed types
            Case &H34 : n = 2 : t = &H26
            Case &H38 : n = 4 : t = &H26
            Case &H7F : n = 8 : t = &H26
            Case &H32 : n = 1 : t = &H68
            Case &H3B : n = 4 : t = &H6D
            Case &H3E : n = 8 : t = &H6D
            Case &H3D : n = 8 : t = &H6F
            Case &H3A : n = 4 : t = &H6F
            Case &H1F : kind = "null" : Return DBNull.Value
            Case &H6A, &H6C                         ' DECIMALN NUMERICN
                Dim scale = b(p + 2) : p += 3
                n = b(p) : p += 1
                kind = "decimal"
                If n = 0 Then Return DBNull.Value
                Dim mag As New BigInteger(b.Skip(p + 1).Take(n - 1).Concat({CByte(0)}).ToArray())
                Dim d = CDbl(mag) / Math.Pow(10, scale) * If(b(p) = 0, -1, 1)
                p += n
                Return d
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD, &H23, &H63, &H22
                Dim isText = t = &H23 OrElse t = &H63 OrElse t = &H22
                Dim maxLen = If(isText, BitConverter.ToInt32(b, p), BitConverter.ToUInt16(b, p))
                p += If(isText, 4, 2)
                If t <> &HA5 AndAlso t <> &HAD AndAlso t <> &H22 Then p += 5    ' collation
                kind = If(t = &HE7 OrElse t = &HEF OrElse t = &H63, "nvarchar", If(t = &HA5 OrElse t = &HAD OrElse t = &H22, "varbinary", "varchar"))
                Dim data As Byte()
                If Not isText AndAlso maxLen = &HFFFF Then
                    data = ReadPlp(b, p)
                Else
                    Dim len = If(isText, BitConverter.ToInt32(b, p), CInt(BitConverter.ToUInt16(b, p)))
                    p += If(isText, 4, 2)
                    If len = -1 OrElse (Not isText AndAlso len = &HFFFF) Then Return DBNull.Value
                    data = b.Skip(p).Take(len).ToArray() : p += len
                End If
                If data Is Nothing Then Return DBNull.Value
                If kind = "nvarchar" Then Return Encoding.Unicode.GetString(data)
                If kind = "varchar" Then Return Encoding.GetEncoding(1252).GetString(data)
                Return data
            Case Else
                ' Parameter types outside the cases above, such as date, datetime2, time or
                ' uniqueidentifier, throw here. The general catch in Run then logs the error and
                ' closes the connection. SQL Server accepts these types.
                Throw New NotSupportedException("Parameter type 0x" & t.ToString("X2"))
        End Select
        Dim v = b.Skip(p).Take(n).ToArray()
        p += n
        If t = &H30 Then t = &H26
        Select Case t
            Case &H26
                kind = If(n = 8, "bigint", "int")
                If n = 0 Then Return DBNull.Value
                Return If(n = 1, CLng(v(0)), If(n = 2, CLng(BitConverter.ToInt16(v, 0)), If(n = 4, CLng(BitConverter.ToInt32(v, 0)), BitConverter.ToInt64(v, 0))))
            Case &H68
                kind = "bit"
                Return If(n = 0, DBNull.Value, CObj(CLng(If(v(0) <> 0, 1, 0))))
            Case &H6D
                kind = If(n = 4, "real", "float")
                Return If(n = 0, DBNull.Value, If(n = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0)))
            Case &H6E
                kind = "decimal"
                If n = 0 Then Return DBNull.Value
                Return If(n = 4, BitConverter.ToInt32(v, 0), (CLng(BitConverter.ToInt32(v, 0)) << 32) Or BitConverter.ToUInt32(v, 4)) / 10000.0
            Case Else
                kind = "datetime"
                If n = 0 Then Return DBNull.Value
                Dim d As DateTime
                If n = 4 Then
                    d = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2))
                Else
                    d = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddTicks(BitConverter.ToUInt32(v, 4) * 100000L \ 3)
                End If
                Return Dates.Iso(New DateTime(d.Ticks - d.Ticks Mod 10000))
        End Select
    End Function

    Private Shared Function ReadPlp(b As Byte(), ByRef p As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(b, p) : p += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = BitConverter.ToInt32(b, p) : p += 4
            If n = 0 Then Exit Do
            ms.Write(b, p, n) : p += n
        Loop
        Return ms.ToArray()
    End Function
#End Region

#Region "Replies"
    ''' <summary>Result sets, row counts and errors; for an RPC the statements end in DONEINPROC and the call in DONEPROC.</summary>
    Private Shared Sub Results(results As List(Of Result), w As TdsWriter, rpc As Boolean)
        For i = 0 To results.Count - 1
            Dim r = results(i)
            Dim more = rpc OrElse i < results.Count - 1
            If r.ErrMessage IsNot Nothing Then
                Dim t As New TdsWriter
                t.U32(r.ErrNumber) : t.B(1) : t.B(16) : t.UsVarchar(r.ErrMessage) : t.BVarchar("QE_CREATOR") : t.BVarchar("") : t.U32(1)
                w.Token(&HAA, t)
                If Not rpc Then w.Done(&HFD, &H2, 0, 0)
                Exit For
            End If
            If r.Cols IsNot Nothing Then WriteRows(r, w)
            w.Done(If(rpc, &HFF, &HFD), &H10 Or If(more, 1, 0), r.Cmd, r.Count)
        Next
        If rpc Then
            w.B(&H79) : w.U32(0)   ' RETURNSTATUS
            w.Done(&HFE, If(results.Any(Function(x) x.ErrMessage IsNot Nothing), 2, 0), &HE0, 0)
        End If
    End Sub

    Private Shared Sub WriteRows(r As Result, w As TdsWriter)
        w.B(&H81) : w.U16(r.Cols.Count)
        For Each c In r.Cols
            ' Every column is declared nullable, regardless of its definition. SQL Server sets
            ' this flag from each column's own nullability.
            w.U32(0) : w.U16(1)   ' user type, flags: nullable
            Select Case c.Type
                Case "int" : w.B(&H26) : w.B(4)
                Case "bigint" : w.B(&H26) : w.B(8)
                Case "bit" : w.B(&H68) : w.B(1)
                Case "float" : w.B(&H6D) : w.B(8)
                Case "real" : w.B(&H6D) : w.B(4)
                Case "decimal" : w.B(&H6A) : w.B(DecLen(c.Prec)) : w.B(c.Prec) : w.B(c.Scale)
                Case "datetime" : w.B(&H6F) : w.B(8)
                Case "varbinary" : w.B(&HA5) : w.U16(&HFFFF)
                ' Every text column, and any type name not matched above, is declared as
                ' nvarchar(max) and sent in PLP form. Every varbinary is declared as
                ' varbinary(max). SQL Server declares each column with its own type and length.
                Case Else : w.B(&HE7) : w.U16(&HFFFF) : w.Bytes(Collation)
            End Select
            w.BVarchar(c.Name)
        Next
        For Each row In r.Rows
            w.B(&HD1)
            For i = 0 To r.Cols.Count - 1
                Dim v = row(i), c = r.Cols(i)
                Dim isNull = TypeOf v Is DBNull
                Select Case c.Type
                    Case "int", "bigint", "bit", "float", "real", "decimal", "datetime"
                        If isNull Then w.B(0) : Continue For
                End Select
                Select Case c.Type
                    Case "int" : w.B(4) : w.U32(CInt(v))
                    Case "bigint" : w.B(8) : w.U64(CLng(v))
                    Case "bit" : w.B(1) : w.B(If(CBool(v), 1, 0))
                    Case "float" : w.B(8) : w.Bytes(BitConverter.GetBytes(CDbl(v)))
                    Case "real" : w.B(4) : w.Bytes(BitConverter.GetBytes(CSng(v)))
                    Case "decimal"
                        Dim d = CDec(v), len = DecLen(c.Prec)
                        Dim mag = New BigInteger(Math.Abs(d) * CDec(Math.Pow(10, c.Scale))).ToByteArray()
                        w.B(len) : w.B(If(d < 0, 0, 1))
                        For k = 0 To len - 2 : w.B(If(k < mag.Length, mag(k), 0)) : Next
                    Case "datetime"
                        Dim d = CDate(v)
                        Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 3 / 100000.0))
                        If ticks >= 25920000 Then days += 1 : ticks = 0
                        w.B(8) : w.U32(days) : w.U32(ticks)
                    Case "varbinary" : w.Plp(If(isNull, Nothing, CType(v, Byte())))
                    Case Else : w.Plp(If(isNull, Nothing, Encoding.Unicode.GetBytes(CStr(v))))
                End Select
            Next
        Next
    End Sub

    Private Shared Function DecLen(prec As Integer) As Integer
        Return If(prec <= 9, 5, If(prec <= 19, 9, If(prec <= 28, 13, 17)))
    End Function
#End Region
End Class

''' <summary>Little-endian TDS token writer.</summary>
Public Class TdsWriter
    Private ms As New MemoryStream
    Public Sub B(x As Long)
        ms.WriteByte(CByte(x And 255))
    End Sub
    Public Sub U16(x As Long)
        B(x) : B(x >> 8)
    End Sub
    Public Sub U32(x As Long)
        For i = 0 To 3 : B(x >> (8 * i)) : Next
    End Sub
    Public Sub U64(x As Long)
        For i = 0 To 7 : B(x >> (8 * i)) : Next
    End Sub
    Public Sub Bytes(x As Byte())
        ms.Write(x, 0, x.Length)
    End Sub
    Public Sub BVarchar(x As String)
        B(x.Length) : Bytes(Encoding.Unicode.GetBytes(x))
    End Sub
    Public Sub UsVarchar(x As String)
        U16(x.Length) : Bytes(Encoding.Unicode.GetBytes(x))
    End Sub
    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function
    Public Sub Clear()
        ms = New MemoryStream
    End Sub

    Public Sub Token(tok As Byte, body As TdsWriter)
        Dim a = body.ToArray()
        B(tok) : U16(a.Length) : Bytes(a)
    End Sub

    Public Sub Done(tok As Byte, status As Integer, cmd As Integer, count As Long)
        B(tok) : U16(status) : U16(cmd) : U64(count)
    End Sub

    ''' <summary>A PLP value (max types): total length, one chunk, terminator; Nothing is NULL.</summary>
    Public Sub Plp(x As Byte())
        If x Is Nothing Then U64(-1) : Return
        U64(x.Length)
        If x.Length > 0 Then U32(x.Length) : Bytes(x)
        U32(0)
    End Sub
End Class
