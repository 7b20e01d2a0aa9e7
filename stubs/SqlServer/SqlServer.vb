' Stands in for SQL Server: speaks just enough TDS 7.4 for Mono's System.Data.SqlClient
' (prelogin without encryption, login, SQL batches, sp_executesql RPCs, transaction manager
' requests) and hands every statement to SQLite through Mono.Data.Sqlite, which does the work.
' Usage: mono SqlServer.exe <port> <dbfile> <schema.sql>   (listens on 127.0.0.1:<port>;
' creates <dbfile> from <schema.sql> when it does not exist yet; any login is accepted)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports Mono.Data.Sqlite

Module Program
    Sub Main(args As String())
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: mono SqlServer.exe <port> <dbfile> <schema.sql>")
            Environment.Exit(2)
        End If
        Sql.DbPath = args(1)
        Dim schema = Sql.Rewrite(File.ReadAllText(args(2)))   ' also learns the identity columns
        If Not File.Exists(Sql.DbPath) Then
            Try
                Using db = Sql.Open()
                    For Each s In Sql.Split(schema)
                        If Not Sql.Skipped(s) Then Sql.Run(db, s)
                    Next
                End Using
            Catch
                File.Delete(Sql.DbPath)
                Throw
            End Try
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1," & args(0))
        Do
            Dim s As New Session(listener.AcceptTcpClient())
            Dim t As New Threading.Thread(AddressOf s.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Sub
End Module

' The T-SQL to SQLite rewriting.
Module Sql
    Public DbPath As String
    ' Declared SQL Server type of each identity column, by column name (SQLite stores them as INTEGER PRIMARY KEY).
    Public IdentityTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Const IC As RegexOptions = RegexOptions.IgnoreCase

    Function Open() As SqliteConnection
        Dim db As New SqliteConnection("Data Source=" & DbPath & ";Version=3;")
        db.Open()
        Run(db, "PRAGMA foreign_keys=ON") : Run(db, "PRAGMA busy_timeout=10000") : Run(db, "PRAGMA journal_mode=WAL")
        Return db
    End Function

    Sub Run(db As SqliteConnection, s As String)
        Using c As New SqliteCommand(s, db)
            c.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Only the patterns below are translated. Any other T-SQL reaches SQLite unchanged and either
    ''' fails or runs with its SQLite meaning, where SQL Server would run it as T-SQL.
    ''' </summary>
    Function Rewrite(s As String) As String
        s = Regex.Replace(s, "^\s*GO\s*$", ";", RegexOptions.Multiline Or IC)
        s = Regex.Replace(s, "(\[dbo\]|\bdbo)\s*\.\s*", "", IC)
        s = Regex.Replace(s, "\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY\b", "last_insert_rowid()", IC)
        s = Regex.Replace(s, "\bGETDATE\s*\(\s*\)", "datetime('now','localtime')", IC)
        s = Regex.Replace(s, "\bISNULL\s*\(", "IFNULL(", IC)
        s = Regex.Replace(s, "(?<![\w'])N'", "'")
        s = Regex.Replace(s, "\b(NON)?CLUSTERED\b", "", IC)
        ' An IDENTITY seed and increment are dropped here, so IDENTITY(100,5) still numbers new
        ' rows 1, 2, 3 under AUTOINCREMENT, while SQL Server would start at 100 and step by 5.
        Return Regex.Replace(s, "(\[?\w+\]?)\s+(\w+(?:\s*\(\s*\d+\s*(?:,\s*\d+\s*)?\))?)\s+IDENTITY\s*(?:\(\s*\d+\s*,\s*\d+\s*\))?(?:\s+NOT\s+NULL)?\s+PRIMARY\s+KEY",
            Function(m)
                IdentityTypes(m.Groups(1).Value.Trim("["c, "]"c)) = m.Groups(2).Value
                Return m.Groups(1).Value & " INTEGER PRIMARY KEY AUTOINCREMENT"
            End Function, IC)
    End Function

    ' Splits a batch on ; outside quotes and brackets, dropping -- comments.
    Function Split(s As String) As List(Of String)
        Dim res As New List(Of String), sb As New StringBuilder, i = 0
        While i < s.Length
            Dim c = s(i)
            If c = "'"c OrElse c = """"c OrElse c = "["c Then
                Dim j = s.IndexOf(If(c = "["c, "]"c, c), i + 1)
                If j < 0 Then j = s.Length - 1
                sb.Append(s, i, j - i + 1)
                i = j + 1
            ElseIf c = "-"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "-"c Then
                i = s.IndexOf(ControlChars.Lf, i)
                If i < 0 Then i = s.Length
            ElseIf c = ";"c Then
                res.Add(sb.ToString()) : sb.Clear() : i += 1
            Else
                sb.Append(c) : i += 1
            End If
        End While
        res.Add(sb.ToString())
        Return res.Select(Function(x) x.Trim()).Where(Function(x) x.Length > 0).ToList()
    End Function

    ' Session settings SQLite has no use for.
    Function Skipped(s As String) As Boolean
        Return Regex.IsMatch(s, "^(SET|USE|PRINT)\b", IC)
    End Function

    Function Params(s As String) As IEnumerable(Of String)
        Dim bare = Regex.Replace(s, "'[^']*'", "")
        Return Regex.Matches(bare, "(?<![@\w])@\w+").Cast(Of Match)().Select(Function(m) m.Value).Distinct(StringComparer.OrdinalIgnoreCase)
    End Function

    Function ToSqlite(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        ' A whole decimal below the bound becomes a 64-bit integer and any other decimal becomes a
        ' Double. For example, 12.00 is stored as 12 and 0.1 as a Double, so fractional values
        ' lose the exact scale that SQL Server's decimal keeps.
        If TypeOf v Is Decimal Then
            Dim d = CDec(v)
            If d = Decimal.Truncate(d) AndAlso Math.Abs(d) < 900000000000000000D Then Return CLng(d)
            Return CDbl(d)
        End If
        If TypeOf v Is DateTime Then Return DateText(CDate(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
        If TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer Then Return CLng(v)
        Return v
    End Function

    Function DateText(d As DateTime) As String
        Return d.ToString(If(d.Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), CultureInfo.InvariantCulture)
    End Function
End Module

Class SqlError
    Inherits Exception
    Public Number As Integer
    Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

' A result column: TDS type, length and precision as sent in COLMETADATA.
Class Col
    Public Name As String, Kind As Byte, Size As Integer, Prec As Byte, Scale As Byte, Flags As Integer = 1
End Class

Class Session
    Const NVARCHAR As Byte = &HE7, VARBINARY As Byte = &HA5, INTN As Byte = &H26, BITN As Byte = &H68
    Const FLTN As Byte = &H6D, DATETIMN As Byte = &H6F, DECIMALN As Byte = &H6A, GUIDN As Byte = &H24
    Shared ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}   ' Latin1_General_CI_AS
    Shared ReadOnly Epoch As New DateTime(1900, 1, 1)
    Shared TranCounter As Long
    ReadOnly client As TcpClient, ns As NetworkStream
    ReadOnly out As New MemoryStream, w As BinaryWriter
    Dim db As SqliteConnection, packetSize As Integer = 4096, tranId As Long
    Dim lastDone As Long = -1, lastStatus As Integer

    Sub New(c As TcpClient)
        client = c
        ns = c.GetStream()
        w = New BinaryWriter(out)
    End Sub

    Sub Run()
        Try
            Do
                Dim ptype As Byte, status As Byte = 0   ' a Dim in a loop keeps its last value unless set
                Dim m = ReadMessage(ptype, status)
                If m Is Nothing Then Exit Do
                out.SetLength(0) : lastDone = -1
                ' A reset request only rolls back an open transaction here, while SQL Server's
                ' connection reset also restores other session state, such as SET options and
                ' temporary tables.
                If (status And &H18) <> 0 AndAlso tranId <> 0 Then Rollback()   ' pooled connection reset
                Select Case ptype
                    Case 18 : PreLogin()
                    Case 16 : Login(m)
                    Case 1 : Execute(Encoding.Unicode.GetString(m, Skip(m), m.Length - Skip(m)), Nothing, False)
                    Case 3 : Rpc(m)
                    Case 14 : Tm(m)
                    Case 6 : Done(&HFD, &H20, 0, 0)   ' attention: the work is already done
                    Case Else
                        Fail(New SqlError(50000, "unsupported TDS packet type " & ptype))
                        Done(&HFD, 2, 0, 0)
                End Select
                Send()
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ' ---- packets ----
    Function ReadMessage(ByRef ptype As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream, hdr(7) As Byte
        Do
            If Not ReadFull(hdr, 8) Then Return Nothing
            ptype = hdr(0) : status = status Or hdr(1)
            Dim body((CInt(hdr(2)) << 8 Or hdr(3)) - 9) As Byte
            If Not ReadFull(body, body.Length) Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (hdr(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Function ReadFull(buf As Byte(), n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim k = ns.Read(buf, got, n - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function

    Sub Send()
        Dim data = out.ToArray(), pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos), last = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = 4 : pkt(1) = CByte(If(last, 1, 0)) : pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And 255) : pkt(6) = CByte(id And 255)
            Array.Copy(data, pos, pkt, 8, n)
            ns.Write(pkt, 0, pkt.Length)
            pos += n : id += 1
            If last Then Exit Do
        Loop
    End Sub

    ' Length of the ALL_HEADERS block that starts batch, RPC and TM requests.
    Shared Function Skip(m As Byte()) As Integer
        Return BitConverter.ToInt32(m, 0)
    End Function

    ' ---- token writing ----
    Sub BVar(s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub UsVar(s As String)
        w.Write(CUShort(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Shared Function BStr(s As String) As Byte()
        Return New Byte() {CByte(s.Length)}.Concat(Encoding.Unicode.GetBytes(s)).ToArray()
    End Function

    Shared Function BBin(b As Byte()) As Byte()
        Return New Byte() {CByte(b.Length)}.Concat(b).ToArray()
    End Function

    Sub EnvChange(kind As Byte, newValue As Byte(), oldValue As Byte())
        w.Write(CByte(&HE3)) : w.Write(CUShort(1 + newValue.Length + oldValue.Length))
        w.Write(kind) : w.Write(newValue) : w.Write(oldValue)
    End Sub

    Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        w.Write(token)
        If token = &HFD Then lastDone = out.Position : lastStatus = status
        w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(count)
    End Sub

    Sub Fail(ex As Exception)
        Dim num = 50000, msg = ex.Message.Replace(vbCrLf, ": ").Replace(vbLf, ": ")
        If TypeOf ex Is SqlError Then
            num = DirectCast(ex, SqlError).Number
        ElseIf TypeOf ex Is SqliteException Then
            For Each kv In {Tuple.Create("UNIQUE", 2627), Tuple.Create("PRIMARY KEY", 2627), Tuple.Create("FOREIGN KEY", 547),
                            Tuple.Create("NOT NULL", 515), Tuple.Create("no such table", 208), Tuple.Create("no such column", 207),
                            Tuple.Create("syntax error", 102)}
                If msg.IndexOf(kv.Item1, StringComparison.OrdinalIgnoreCase) >= 0 Then num = kv.Item2 : Exit For
            Next
        Else
            Console.Error.WriteLine(ex)
        End If
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        Const srv = "SqlServer"
        w.Write(CByte(&HAA)) : w.Write(CUShort(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + 4))
        ' Every error here carries state 1 and severity 16. Its number comes from the SqlError or
        ' is matched from SQLite's message text, while SQL Server sends each error's own number,
        ' state and severity.
        w.Write(num) : w.Write(CByte(1)) : w.Write(CByte(16)) : UsVar(msg) : BVar(srv) : BVar("") : w.Write(1)
    End Sub

    ' ---- login ----
    Sub PreLogin()
        ' options VERSION, ENCRYPTION (2 = not supported), INSTOPT, MARS (off), then their data
        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                            15, 0, 7, &HD0, 0, 0, 2, 0, 0})
    End Sub

    Sub Login(m As Byte())
        packetSize = BitConverter.ToInt32(m, 8)
        If packetSize < 512 OrElse packetSize > 32767 Then packetSize = 4096
        Dim dbName = Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, 68), BitConverter.ToUInt16(m, 70) * 2)
        If dbName = "" Then dbName = "master"
        ' Whatever database the login names, the session opens the one SQLite file at DbPath, and
        ' USE statements are skipped as well. SQL Server instead connects to the named database
        ' and refuses a login to one that does not exist.
        db = Sql.Open()
        EnvChange(1, BStr(dbName), BStr("master"))
        EnvChange(7, BBin(Collation), BBin({}))
        Const prog = "Microsoft SQL Server"
        w.Write(CByte(&HAD)) : w.Write(CUShort(1 + 4 + 1 + prog.Length * 2 + 4))
        w.Write(CByte(1)) : w.Write(New Byte() {&H74, 0, 0, 4}) : BVar(prog) : w.Write(New Byte() {15, 0, 7, &HD0})
        EnvChange(4, BStr(packetSize.ToString()), BStr(packetSize.ToString()))
        Done(&HFD, 0, 0, 0)
    End Sub

    ' ---- transactions (TM requests: SqlConnection.BeginTransaction, Commit, Rollback, Save) ----
    Sub Tm(m As Byte())
        Dim p = Skip(m), req = BitConverter.ToUInt16(m, p), failed = False
        p += 2
        Try
            Select Case req
                ' The isolation level and name carried in a begin request are not read and
                ' SQLite's plain BEGIN runs, while SQL Server starts the transaction at the
                ' requested isolation level.
                Case 5   ' begin
                    Sql.Run(db, "BEGIN")
                    tranId = Threading.Interlocked.Increment(TranCounter)
                    EnvChange(8, BBin(BitConverter.GetBytes(tranId)), BBin({}))
                Case 7, 8, 9   ' commit, rollback, save
                    Dim name = Encoding.Unicode.GetString(m, p + 1, m(p) * 2)
                    If req = 9 Then
                        Sql.Run(db, "SAVEPOINT [" & name & "]")
                    ElseIf req = 8 AndAlso name <> "" Then
                        Sql.Run(db, "ROLLBACK TO [" & name & "]")
                    ElseIf req = 7 Then
                        Sql.Run(db, "COMMIT")
                        EnvChange(9, BBin({}), BBin(BitConverter.GetBytes(tranId)))
                        tranId = 0
                    Else
                        Dim id = tranId
                        Rollback()
                        EnvChange(10, BBin({}), BBin(BitConverter.GetBytes(id)))
                    End If
                Case Else
                    Throw New SqlError(50000, "unsupported transaction manager request " & req)
            End Select
        Catch ex As Exception
            Fail(ex) : failed = True
        End Try
        Done(&HFD, If(failed, 2, 0), 0, 0)
    End Sub

    Sub Rollback()
        Try
            Sql.Run(db, "ROLLBACK")
        Catch ex As SqliteException   ' SQLite may have rolled back already
        End Try
        tranId = 0
    End Sub

    ' ---- RPC: sp_executesql @stmt, @params, @p1... ----
    Sub Rpc(m As Byte())
        Dim p = Skip(m), proc As String, vals As New List(Of KeyValuePair(Of String, Object))
        Try
            Dim nameLen = BitConverter.ToUInt16(m, p)
            p += 2
            If nameLen = &HFFFF Then
                Dim id = BitConverter.ToUInt16(m, p)
                proc = If(id = 10, "sp_executesql", "#" & id)
                p += 2
            Else
                proc = Encoding.Unicode.GetString(m, p, nameLen * 2)
                p += nameLen * 2
            End If
            p += 2   ' option flags
            While p < m.Length AndAlso m(p) < &H80   ' one RPC only: stop at a batch separator
                Dim name = Encoding.Unicode.GetString(m, p + 1, m(p) * 2)
                p += 1 + m(p) * 2 + 1   ' name, status flags
                If Not name.StartsWith("@") Then name = "@" & name
                vals.Add(New KeyValuePair(Of String, Object)(name, ReadValue(m, p)))
            End While
            ' Any procedure other than sp_executesql gets error 2812, and output parameter values
            ' are never sent back. SQL Server runs the named stored procedure and returns output
            ' parameters in RETURNVALUE tokens.
            If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse vals.Count = 0 Then
                Throw New SqlError(2812, "Could not find stored procedure '" & proc & "'.")
            End If
        Catch ex As Exception
            Fail(ex)
            Done(&HFE, 2, 0, 0)
            Return
        End Try
        Dim pars As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each kv In vals.Skip(2)
            pars(kv.Key) = kv.Value
        Next
        Execute(CStr(vals(0).Value), pars, True)
    End Sub

    Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p)
        p += 1
        Select Case t
            Case INTN, BITN, FLTN, DATETIMN, GUIDN
                Dim len = m(p + 1)
                p += 2 + len
                If len = 0 Then Return DBNull.Value
                Dim q = p - len
                Select Case t
                    Case INTN : Return If(len = 1, CLng(m(q)), If(len = 2, BitConverter.ToInt16(m, q), If(len = 4, BitConverter.ToInt32(m, q), BitConverter.ToInt64(m, q))))
                    Case BITN : Return m(q) <> 0
                    Case FLTN : Return If(len = 4, CDbl(BitConverter.ToSingle(m, q)), BitConverter.ToDouble(m, q))
                    Case GUIDN : Return New Guid(m.Skip(q).Take(16).ToArray())
                    Case Else
                        If len = 4 Then Return Epoch.AddDays(BitConverter.ToUInt16(m, q)).AddMinutes(BitConverter.ToUInt16(m, q + 2))
                        Return Epoch.AddDays(BitConverter.ToInt32(m, q)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, q + 4) * 10 / 3.0))
                End Select
            Case DECIMALN, &H6C
                Dim scale = m(p + 2), len = m(p + 3)
                p += 4 + len
                If len = 0 Then Return DBNull.Value
                Dim mag(11) As Byte
                Array.Copy(m, p - len + 1, mag, 0, Math.Min(len - 1, 12))
                Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), m(p - len) = 0, scale)
            Case NVARCHAR, &HEF, &HA7, &HAF, VARBINARY, &HAD
                Dim max = BitConverter.ToUInt16(m, p), isText = t <> VARBINARY AndAlso t <> &HAD
                p += If(isText, 7, 2)
                Dim data As Byte() = Nothing
                If max = &HFFFF Then   ' PLP: total length, chunks, zero terminator
                    Dim total = BitConverter.ToUInt64(m, p)
                    p += 8
                    If total <> UInt64.MaxValue Then
                        Dim ms As New MemoryStream
                        Do
                            Dim n = BitConverter.ToInt32(m, p)
                            p += 4
                            If n = 0 Then Exit Do
                            ms.Write(m, p, n) : p += n
                        Loop
                        data = ms.ToArray()
                    End If
                Else
                    Dim n = BitConverter.ToUInt16(m, p)
                    p += 2
                    If n <> &HFFFF Then data = m.Skip(p).Take(n).ToArray() : p += n
                End If
                If data Is Nothing Then Return DBNull.Value
                If t = NVARCHAR OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                If isText Then Return Encoding.GetEncoding(1252).GetString(data)
                Return data
            Case Else
                Throw New SqlError(50000, "unsupported parameter type 0x" & t.ToString("X2"))
        End Select
    End Function

    ' ---- statements ----
    Sub Execute(text As String, pars As Dictionary(Of String, Object), inProc As Boolean)
        Dim token As Byte = If(inProc, &HFF, &HFD), failed = False
        Try
            For Each s In Sql.Split(Sql.Rewrite(text))
                If Sql.Skipped(s) Then Continue For
                Using c As New SqliteCommand(s, db)
                    For Each name In Sql.Params(s)
                        Dim v As Object = Nothing
                        If pars Is Nothing OrElse Not pars.TryGetValue(name, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
                        c.Parameters.Add(New SqliteParameter(name, Sql.ToSqlite(v)))
                    Next
                    Using r = c.ExecuteReader()
                        If r.FieldCount > 0 Then
                            Done(token, &H11, &HC1, Rows(r))
                        Else
                            Dim verb = Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, s.Split({" "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab, "("c}, 2)(0).ToUpperInvariant())
                            If verb >= 0 Then Done(token, &H11, &HC3 + verb, r.RecordsAffected) Else Done(token, 1, 0, 0)
                        End If
                    End Using
                End Using
            Next
        Catch ex As Exception
            If Not TypeOf ex Is SqlError Then Console.Error.WriteLine("error: " & ex.Message & " in: " & text)
            Fail(ex) : failed = True
            Done(token, 3, 0, 0)
        End Try
        If inProc Then
            w.Write(CByte(&H79)) : w.Write(If(failed, -6, 0))   ' RETURNSTATUS
            Done(&HFE, If(failed, 2, 0), &HE0, 0)
        ElseIf lastDone < 0 Then
            Done(&HFD, 0, 0, 0)
        Else   ' the last DONE of a batch has no MORE bit
            out.Position = lastDone : w.Write(CUShort(lastStatus And Not 1)) : out.Position = out.Length
        End If
    End Sub

    ' Sends COLMETADATA and the rows; returns the row count.
    Function Rows(r As SqliteDataReader) As Long
        Dim n = r.FieldCount, data As New List(Of Object())
        While r.Read()
            Dim row(n - 1) As Object
            For i = 0 To n - 1
                row(i) = r.GetValue(i)
            Next
            data.Add(row)
        End While
        Dim cols(n - 1) As Col
        For i = 0 To n - 1
            Dim k = i
            cols(i) = ColFor(r.GetName(i), r.GetDataTypeName(i), data.Select(Function(x) x(k)).Where(Function(x) Not TypeOf x Is DBNull).ToList())
        Next
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For Each c In cols
            w.Write(0) : w.Write(CUShort(c.Flags)) : w.Write(c.Kind)
            Select Case c.Kind
                Case NVARCHAR : w.Write(CUShort(c.Size)) : w.Write(Collation)
                Case VARBINARY : w.Write(CUShort(c.Size))
                Case DECIMALN : w.Write(CByte(c.Size)) : w.Write(c.Prec) : w.Write(c.Scale)
                Case Else : w.Write(CByte(c.Size))
            End Select
            BVar(c.Name)
        Next
        For Each row In data
            w.Write(CByte(&HD1))
            For i = 0 To n - 1
                WriteValue(cols(i), row(i))
            Next
        Next
        Return data.Count
    End Function

    ' The column's type follows its declared type in the schema, else its values.
    Function ColFor(name As String, decl As String, vals As List(Of Object)) As Col
        Dim c As New Col With {.Name = name}
        Dim d = If(decl, "").ToLowerInvariant().Replace(" ", "")
        If d = "integer" AndAlso Sql.IdentityTypes.ContainsKey(name) Then d = Sql.IdentityTypes(name).ToLowerInvariant().Replace(" ", "") : c.Flags = &H10
        Dim m = Regex.Match(d, "^(\w+)(?:\((\w+)(?:,(\d+))?\))?")
        Dim a1 = 0, a2 = 0, hasLen = Integer.TryParse(m.Groups(2).Value, a1)
        Integer.TryParse(m.Groups(3).Value, a2)
        Select Case m.Groups(1).Value
            Case "nvarchar", "nchar", "varchar", "char", "text", "ntext", "clob" : c.Kind = NVARCHAR
            Case "smalldatetime" : c.Kind = DATETIMN : c.Size = 4
            Case "datetime", "datetime2", "date" : c.Kind = DATETIMN : c.Size = 8
            Case "decimal", "numeric" : c.Kind = DECIMALN : c.Prec = CByte(If(hasLen, a1, 18)) : c.Scale = CByte(a2)
            Case "money", "smallmoney" : c.Kind = DECIMALN : c.Prec = 19 : c.Scale = 4
            Case "int" : c.Kind = INTN : c.Size = 4
            Case "smallint" : c.Kind = INTN : c.Size = 2
            Case "tinyint" : c.Kind = INTN : c.Size = 1
            Case "bigint", "integer" : c.Kind = INTN : c.Size = 8
            Case "bit", "boolean" : c.Kind = BITN : c.Size = 1
            Case "float", "real", "double" : c.Kind = FLTN : c.Size = 8
            Case "uniqueidentifier" : c.Kind = GUIDN : c.Size = 16
            Case "varbinary", "binary", "blob", "image" : c.Kind = VARBINARY
            ' Here the TDS type comes from the first non-null value, and a result holding only
            ' nulls is typed nvarchar. SQL Server reports the expression's own type even when
            ' every value is null.
            Case Else   ' no declared type (an expression): go by the values
                Dim v = vals.FirstOrDefault()
                If TypeOf v Is Long OrElse TypeOf v Is Integer Then
                    c.Kind = INTN : c.Size = If(vals.All(Function(x) Math.Abs(CDec(x)) <= Integer.MaxValue), 4, 8)
                ElseIf TypeOf v Is Double Then
                    c.Kind = FLTN : c.Size = 8
                ElseIf TypeOf v Is Decimal Then
                    c.Kind = DECIMALN : c.Prec = 38 : c.Scale = CByte(vals.Max(Function(x) (Decimal.GetBits(CDec(x))(3) >> 16) And 255))
                ElseIf TypeOf v Is DateTime Then
                    c.Kind = DATETIMN : c.Size = 8
                ElseIf TypeOf v Is Byte() Then
                    c.Kind = VARBINARY
                Else
                    c.Kind = NVARCHAR
                End If
        End Select
        If c.Kind = NVARCHAR Then
            ' A declared nvarchar(max) has no numeric length, so it is sent as 8000 bytes unless
            ' some value in this result exceeds 4000 characters, in which case it goes as PLP. SQL
            ' Server always describes such a column as nvarchar(max).
            c.Size = If(hasLen AndAlso a1 <= 4000, a1 * 2, If(vals.Any(Function(x) Text(x).Length > 4000), &HFFFF, 8000))
        ElseIf c.Kind = VARBINARY Then
            c.Size = If(hasLen AndAlso a1 <= 8000, a1, If(vals.Any(Function(x) CType(x, Byte()).Length > 8000), &HFFFF, 8000))
        ElseIf c.Kind = DECIMALN Then
            c.Size = If(c.Prec <= 9, 5, If(c.Prec <= 19, 9, If(c.Prec <= 28, 13, 17)))
        End If
        Return c
    End Function

    Shared Function Text(v As Object) As String
        If TypeOf v Is DateTime Then Return Sql.DateText(CDate(v))
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Sub WriteValue(c As Col, v As Object)
        If TypeOf v Is DBNull OrElse v Is Nothing Then
            If c.Size = &HFFFF Then
                w.Write(UInt64.MaxValue)
            ElseIf c.Kind = NVARCHAR OrElse c.Kind = VARBINARY Then
                w.Write(UShort.MaxValue)
            Else
                w.Write(CByte(0))
            End If
            Return
        End If
        Select Case c.Kind
            Case NVARCHAR, VARBINARY
                Dim b = If(c.Kind = NVARCHAR, Encoding.Unicode.GetBytes(Text(v)), CType(v, Byte()))
                If c.Size = &HFFFF Then
                    w.Write(CULng(b.Length))
                    If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                    w.Write(0)
                Else
                    w.Write(CUShort(b.Length)) : w.Write(b)
                End If
            Case DATETIMN
                Dim d = If(TypeOf v Is DateTime, CDate(v), DateTime.Parse(Text(v), CultureInfo.InvariantCulture))
                w.Write(CByte(c.Size))
                If c.Size = 4 Then
                    w.Write(CUShort((d.Date - Epoch).Days)) : w.Write(CUShort(d.Hour * 60 + d.Minute))
                Else
                    w.Write((d.Date - Epoch).Days) : w.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                End If
            Case DECIMALN
                Dim x = Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture), c.Scale, MidpointRounding.AwayFromZero)
                For k = 1 To c.Scale
                    x *= 10
                Next
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(x)))
                Dim mag = BitConverter.GetBytes(bits(0)).Concat(BitConverter.GetBytes(bits(1))).Concat(BitConverter.GetBytes(bits(2))).Concat({0, 0, 0, 0}).ToArray()
                w.Write(CByte(c.Size)) : w.Write(CByte(If(x < 0, 0, 1))) : w.Write(mag, 0, c.Size - 1)
            Case INTN
                Dim x = Convert.ToInt64(v, CultureInfo.InvariantCulture)
                w.Write(CByte(c.Size))
                Select Case c.Size
                    Case 1 : w.Write(CByte(x))
                    Case 2 : w.Write(CShort(x))
                    Case 4 : w.Write(CInt(x))
                    Case Else : w.Write(x)
                End Select
            Case BITN : w.Write(CByte(1)) : w.Write(CByte(If(Convert.ToBoolean(v, CultureInfo.InvariantCulture), 1, 0)))
            Case FLTN : w.Write(CByte(8)) : w.Write(Convert.ToDouble(v, CultureInfo.InvariantCulture))
            Case GUIDN : w.Write(CByte(16)) : w.Write(If(TypeOf v Is Guid, CType(v, Guid), New Guid(Text(v))).ToByteArray())
        End Select
    End Sub
End Class
