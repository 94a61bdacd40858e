' Stands in for Microsoft SQL Server, which the program reaches through SqlClient and LINQ to SQL:
' a small TDS 7.4 server on 127.0.0.1:1433 (SQL login, no encryption) that hands every batch,
' sp_executesql call and stored procedure call to MariaDB, one MariaDB session per client connection,
' turning the T-SQL forms that reach it into MariaDB's and the results back into TDS tokens.
Module Server
    ReadOnly logLock As New Object

    Sub Main()
        ' Thread culture is set to invariant so the numbers and dates that Convert.ToString and
        ' ToString turn into log lines and text values use fixed separators. Threads started later
        ' inherit the default set on the next line.
        Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Globalization.CultureInfo.DefaultThreadCurrentCulture = Globalization.CultureInfo.InvariantCulture
        ' Registers the code-page provider so that Encoding.GetEncoding(1252), used by
        ' Session.Ansi for the single-byte character types, can be obtained.
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Dim listener As New TcpListener(IPAddress.Loopback, 1433)
        listener.Start()
        Log("listening on 127.0.0.1:1433")
        ' n only numbers the sessions, so that log lines from concurrent connections can be told
        ' apart.
        Dim n = 0
        Do
            Dim client = listener.AcceptTcpClient()
            n += 1
            Dim s As New Session(client, n)
            ' Each connection runs on its own background thread, so a slow MariaDB call in one
            ' session does not hold up accepting or serving the others.
            Dim t As New Thread(AddressOf s.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Sub Log(text As String)
        ' The lock keeps lines written by different session threads from interleaving on the
        ' console.
        SyncLock logLock
            Console.WriteLine(Date.Now.ToString("HH:mm:ss.fff") & " " & text)
            Console.Out.Flush()
        End SyncLock
    End Sub
End Module

''' <summary>TYPE_INFO of a column or parameter: TDS type, max length, precision, scale, collation.</summary>
Class TI
    ''' <summary>
    ''' L is the TDS length: the byte width for fixed types, or the maximum byte length for
    ''' character and binary types, where 0xFFFF means a MAX type sent in chunks. P and S are used
    ''' only by the decimal and numeric types. Coll is set only for the character types.
    ''' </summary>
    Public T As Byte, L As Integer, P As Byte, S As Byte, Coll As Byte()
    Public Shared ReadOnly DefColl As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Sub New(t As Byte, Optional l As Integer = 0, Optional p As Integer = 0, Optional s As Integer = 0)
        Me.T = t : Me.L = l : Me.P = CByte(p) : Me.S = CByte(s)
        ' Only the four character types (NVARCHAR, VARCHAR, NCHAR, CHAR) carry a collation; the
        ' binary types get none.
        If t = &HE7 OrElse t = &HA7 OrElse t = &HEF OrElse t = &HAF Then Coll = DefColl
    End Sub
    ''' <summary>
    ''' Precision is clamped to 1..38 and scale to 0..precision. The length is one sign byte plus
    ''' the magnitude bytes for that precision: Dec(5,2) gives 5, Dec(20,0) gives 13 and Dec(38,4)
    ''' gives 17.
    ''' </summary>
    Shared Function Dec(p As Integer, s As Integer) As TI
        p = Math.Min(38, Math.Max(1, p))
        Return New TI(&H6A, If(p <= 9, 5, If(p <= 19, 9, If(p <= 28, 13, 17))), p, Math.Min(p, Math.Max(0, s)))
    End Function
    ''' <summary>
    ''' The binary types are included because they share the USHORT or chunked length framing that
    ''' ReadVal and WriteVal apply to strings.
    ''' </summary>
    Function IsChars() As Boolean
        Return T = &HE7 OrElse T = &HA7 OrElse T = &HEF OrElse T = &HAF OrElse T = &HA5 OrElse T = &HAD
    End Function
End Class

''' <summary>A parameter of an RPC call: name as sent (with @), value, output flag, type.</summary>
Class Par
    ''' <summary>
    ''' Ord is the parameter's position in the RPC call, which is echoed back in the RETURNVALUE
    ''' token for output parameters.
    ''' </summary>
    Public Name As String, Value As Object, Out As Boolean, T As TI, Ord As Integer
End Class

Class Session
    ReadOnly client As TcpClient, ns As NetworkStream, id As Integer
    ''' <summary>
    ''' buf and w are recreated for each incoming message. Every token a handler writes accumulates
    ''' there and is sent as one reply by Send.
    ''' </summary>
    Private db As MySqlConnection, w As BinaryWriter, buf As MemoryStream
    ''' <summary>
    ''' tranId counts transactions begun in this session for the ENVCHANGE tokens. Guard sets rows
    ''' to -1, and RunText sets it to the affected-row count of the last plain statement.
    ''' </summary>
    Private tranId As Long, rows As Long
    Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

    Sub New(c As TcpClient, n As Integer)
        client = c : ns = c.GetStream() : id = n
    End Sub

    ''' <summary>
    ''' Reads one client message at a time, dispatches it by TDS packet type, then sends whatever
    ''' tokens the handler produced. The loop ends when the socket closes, when login fails, or when
    ''' an exception escapes the inner filter.
    ''' </summary>
    Sub Run()
        Try
            Do
                Dim typ As Byte, status As Byte = 0
                Dim msg = ReadMessage(typ, status)
                If msg Is Nothing Then Exit Do
                ' A fresh buffer per message means a reply never contains tokens left over from
                ' the previous request.
                buf = New MemoryStream() : w = New BinaryWriter(buf, Encoding.Unicode)
                ' Status bit 8 is the reset-connection flag that pooled clients send. Any open
                ' transaction is rolled back, and ENVCHANGE type 18 acknowledges the reset.
                If (status And 8) <> 0 AndAlso db IsNot Nothing Then ' reset connection: end an open transaction
                    Exec("ROLLBACK")
                    Env(18, {}, {})
                End If
                Try
                    Select Case typ
                        Case &H12 : PreLogin()
                        ' On a failed login the error tokens are still sent before the session
                        ' closes.
                        Case &H10 : If Not Login(msg) Then Send() : Exit Do
                        Case 1 : Batch(msg)
                        Case 3 : Rpc(msg)
                        Case &HE : Tm(msg)
                        ' Requests run synchronously on this thread, so an attention signal only
                        ' gets a DONE with the attention-acknowledge bit 0x20.
                        Case 6 : Done(&HFD, &H20, 0, 0)
                        Case Else : Throw New NotSupportedException($"TDS packet type {typ}")
                    End Select
                Catch ex As Exception When db IsNot Nothing AndAlso Not TypeOf ex Is IOException
                    Log($"#{id} request failed: {ex}")
                    ' Discards any partly written tokens, so the reply is just the ERROR and a
                    ' DONE with the error bit.
                    buf.SetLength(0)
                    Err(50000, ex.Message, 16) : Done(&HFD, 2, 0, 0)
                End Try
                Send()
            Loop
        Catch ex As Exception
            Log($"#{id} ended: {ex.Message}")
        Finally
            ' Closes the session's own MariaDB connection; with pooling off, this ends that
            ' MariaDB session.
            db?.Dispose()
            client.Close()
        End Try
    End Sub

    '--- packets ---
    Function ReadMessage(ByRef typ As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            ' Status bits are ORed across all packets, so a reset flag in any packet of the
            ' message counts.
            typ = h(0) : status = status Or h(1)
            ' Header bytes 2 and 3 are the big-endian packet length including the 8-byte header:
            ' 0x10, 0x00 is 4096, leaving 4088 payload bytes.
            ms.Write(ReadExact(h(2) * 256 + h(3) - 8))
            ' Status bit 1 marks the last packet of a message.
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = ns.Read(b, got, n - got)
            ' A read of zero bytes means the peer closed the connection; Nothing then propagates
            ' up to end Run's loop.
            If k = 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Sub Send()
        Dim data = buf.ToArray(), pos = 0, pid = 1
        Do
            ' 4088 payload bytes plus the 8-byte header make 4096-byte packets. An empty reply
            ' still yields one header-only packet marked last, because 0 >= 0.
            Dim n = Math.Min(4088, data.Length - pos), last = pos + n >= data.Length
            ' Type 4 is a tabular result. Status 1 goes only on the last packet, and the packet id
            ' wraps at 256.
            ns.Write({4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(pid And 255), 0}, 0, 8)
            ns.Write(data, pos, n)
            pos += n : pid += 1
            If last Then Exit Do
        Loop
    End Sub

    '--- login ---
    Sub PreLogin()
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS, terminator
        w.Write(New Byte() {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
                            11, 0, 8, 0, 0, 0, 2, 0, 0})
    End Sub

    ''' <summary>
    ''' Parses a Login7 message, opens a MariaDB connection with the same user, password and
    ''' database, and replies with ENVCHANGE and LOGINACK tokens.
    ''' </summary>
    Function Login(m As Byte()) As Boolean
        ' Each Login7 field is described by a USHORT byte offset and a USHORT length in
        ' characters, so the length is doubled for UTF-16.
        Dim field = Function(o As Integer) Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, o), BitConverter.ToUInt16(m, o + 2) * 2)
        ' Offsets 40 and 68 hold the user name and database entries of the Login7 fixed header.
        Dim user = field(40), dbName = field(68)
        ' Undoes the TDS password scrambling on a copy of the whole message: each byte is XORed
        ' with 0xA5 and then has its nibbles swapped. Only the password slice of the result is
        ' read.
        Dim pw = CType(m.Clone(), Byte())
        For i = 0 To pw.Length - 1
            Dim b = pw(i) Xor &HA5
            pw(i) = CByte(((b >> 4) Or (b << 4)) And 255)
        Next
        Dim password = Encoding.Unicode.GetString(pw, BitConverter.ToUInt16(m, 44), BitConverter.ToUInt16(m, 46) * 2)
        Try
            ' AllowUserVariables lets statements use the @_o variables CallProc sets and any
            ' undeclared @names. IgnoreCommandTransaction fits transactions started by SQL text in
            ' Tm. A DefaultCommandTimeout of 0 removes the command time limit.
            Dim cs As New MySqlConnectionStringBuilder With {.Server = "127.0.0.1", .Port = 3306, .UserID = user, .Password = password,
                .Database = dbName, .Pooling = False, .AllowUserVariables = True, .GuidFormat = MySqlGuidFormat.None,
                .ConvertZeroDateTime = True, .IgnoreCommandTransaction = True, .DefaultCommandTimeout = 0}
            db = New MySqlConnection(cs.ConnectionString)
            db.Open()
        Catch ex As Exception
            Log($"#{id} login {user} failed: {ex.Message}")
            ' Error number 18456 with class 14 is the form SQL Server uses for login failures.
            Err(18456, $"Login failed for user '{user}'. {ex.Message}", 14)
            Done(&HFD, 2, 0, 0)
            Return False
        End Try
        Log($"#{id} login {user} database {dbName} (MariaDB session {db.ServerThread})")
        ' An empty database name is reported to the client as master.
        EnvStr(1, If(dbName = "", "master", dbName), "master")
        Env(7, TI.DefColl, {})
        Dim name = "SQL Server stand-in"
        ' The LOGINACK length is the interface byte, 4 version bytes, the name as B_VARCHAR (1 + 2
        ' × chars) and 4 program-version bytes, which totals 10 + 2n.
        w.Write(CByte(&HAD)) : w.Write(CUShort(10 + name.Length * 2)) : w.Write(CByte(1))
        w.Write(New Byte() {&H74, 0, 0, 4}) : BVar(name) : w.Write(New Byte() {11, 0, 8, 0})
        Done(&HFD, 0, 0, 0)
        Return True
    End Function

    '--- requests ---
    Sub Batch(m As Byte())
        ' A batch starts with ALL_HEADERS, whose first Int32 is its total length. The UTF-16 SQL
        ' text follows it up to the end of the message.
        Dim h = BitConverter.ToInt32(m, 0)
        Dim sql = Encoding.Unicode.GetString(m, h, m.Length - h)
        Log($"#{id} batch: {sql}")
        Dim ok = Guard(Sub() RunText(sql, New List(Of Par), New List(Of Par), False))
        ' 2 is the error bit, and 0x10 says the count is valid. For example, an UPDATE of 3 rows
        ' gives status 0x10 with count 3, while a failed batch gives 2 with count 0.
        Done(&HFD, If(ok, 0, 2) Or If(rows >= 0, &H10, 0), 0, Math.Max(rows, 0))
    End Sub

    Sub Rpc(m As Byte())
        Dim r As New BinaryReader(New MemoryStream(m), Encoding.Unicode)
        ' The first Int32 is the ALL_HEADERS length, so jumping to it skips the headers.
        r.BaseStream.Position = r.ReadInt32()
        Dim n = r.ReadUInt16(), proc As String
        ' A name length of 0xFFFF means a numeric procedure id follows. Id 10 is sp_executesql;
        ' any other id is passed on as "#proc".
        If n = &HFFFF Then
            proc = If(r.ReadUInt16() = 10, "sp_executesql", "#proc")
        Else
            proc = Encoding.Unicode.GetString(r.ReadBytes(n * 2))
        End If
        ' Option flags are read and ignored.
        r.ReadUInt16()
        Dim pars As New List(Of Par)
        While r.BaseStream.Position < m.Length
            ' The parameter name is a B_VARCHAR whose length byte counts characters.
            Dim p As New Par With {.Name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2)), .Ord = pars.Count}
            ' Bit 1 of the status flags marks a by-reference (output) parameter.
            p.Out = (r.ReadByte() And 1) <> 0
            p.T = ReadTI(r) : p.Value = ReadVal(r, p.T)
            pars.Add(p)
        End While
        Dim outs As New List(Of Par), status = 0
        Dim ok = Guard(Sub()
                           If proc.ToLower() = "sp_executesql" Then
                               Log($"#{id} sp_executesql: {pars(0).Value} | {String.Join(", ", pars.Skip(2).Select(Function(p) $"{p.Name}={Show(p.Value)}"))}")
                               ' sp_executesql's first parameter is the statement and its second
                               ' is the declaration list, so the values start at the third.
                               RunText(CStr(pars(0).Value), pars.Skip(2).ToList(), outs, True)
                           Else
                               Log($"#{id} rpc {proc}: {String.Join(", ", pars.Select(Function(p) $"{p.Name}={Show(p.Value)}{If(p.Out, " OUT", "")}"))}")
                               ' Target is set only for output parameters, so CallProc writes
                               ' values back only into those.
                               status = CallProc(proc, pars.Select(Function(p) New Arg With {.Name = p.Name, .Value = p.Value, .Target = If(p.Out, p, Nothing)}).ToList(), outs)
                           End If
                       End Sub)
        ' RETURNSTATUS is written even when the call failed, carrying 0 in that case.
        w.Write(CByte(&H79)) : w.Write(status)
        For Each p In outs
            ' RETURNVALUE fields: ordinal, name, status 1 (output), a 4-byte UserType of 0 and
            ' flags 1 (nullable). The value is encoded with the type info the client sent.
            w.Write(CByte(&HAC)) : w.Write(CUShort(p.Ord)) : BVar(p.Name) : w.Write(CByte(1)) : w.Write(0) : w.Write(CUShort(1))
            WriteTI(p.T) : WriteVal(p.T, p.Value)
        Next
        Done(&HFE, If(ok, 0, 2), 0, 0)
    End Sub

    Sub Tm(m As Byte())
        Dim r As New BinaryReader(New MemoryStream(m))
        r.BaseStream.Position = r.ReadInt32()
        Dim kind = r.ReadUInt16()
        ' Captured before a BEGIN increments the counter, so COMMIT and ROLLBACK report the
        ' current transaction's id as the old value.
        Dim d = BitConverter.GetBytes(tranId)
        Dim ok = Guard(Sub()
                           Select Case kind
                               Case 5
                                   Dim iso = r.ReadByte()
                                   ' Levels 1 to 4 map onto the array in order; 0 leaves the
                                   ' session's level unchanged.
                                   If iso > 0 AndAlso iso < 5 Then Exec("SET TRANSACTION ISOLATION LEVEL " & {"READ UNCOMMITTED", "READ COMMITTED", "REPEATABLE READ", "SERIALIZABLE"}(iso - 1))
                                   Exec("START TRANSACTION")
                                   tranId += 1
                                   ' The BEGIN ENVCHANGE carries the new id as 8 little-endian
                                   ' bytes.
                                   Env(8, BitConverter.GetBytes(tranId), {})
                               Case 7 : Exec("COMMIT") : Env(9, {}, d)
                               Case 8 : Exec("ROLLBACK") : Env(10, {}, d)
                               Case Else : Throw New NotSupportedException("transaction request " & kind)
                           End Select
                       End Sub)
        Log($"#{id} transaction request {kind}")
        Done(&HFD, If(ok, 0, 2), 0, 0)
    End Sub

    ''' <summary>Runs an action; a failure becomes an ERROR token. False when it failed.</summary>
    Function Guard(a As Action) As Boolean
        ' Resetting rows here means Batch reports a count only when RunText reached a plain
        ' statement, not an EXEC.
        rows = -1
        Try
            a()
            Return True
        Catch ex As MySqlException
            Log($"#{id} error: {ex.Message}")
            ' MariaDB's own error number is passed through; a non-positive number becomes 50000.
            Err(If(ex.Number > 0, ex.Number, 50000), ex.Message, 16)
        Catch ex As Exception
            Log($"#{id} error: {ex}")
            Err(50000, ex.Message, 16)
        End Try
        Return False
    End Function

    '--- execution ---
    Sub Exec(sql As String)
        Using c As New MySqlCommand(sql, db)
            c.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs T-SQL text (a batch or sp_executesql's statement) with its parameters.</summary>
    Sub RunText(sql As String, pars As List(Of Par), outs As List(Of Par), inProc As Boolean)
        ' EXEC detection works on the translated text, so bracketed names have already become
        ' backticks, which the name pattern allows.
        Dim my = Tsql.Translate(sql)
        If my <> sql Then Log($"#{id}   -> {my}")
        ' Groups: 1 is an optional "@rc =" receiving the status, 2 is the procedure name, and 3 is
        ' the argument list. For example, "EXEC @r = p @a = @x OUTPUT, 5" yields "@r", "p" and "
        ' @a = @x OUTPUT, 5".
        Dim ex = Regex.Match(my, "^\s*EXEC(?:UTE)?\s+(?:(@\w+)\s*=\s*)?([\w`.]+)(.*)$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
        If ex.Success Then
            Dim args As New List(Of Arg)
            For Each a In Tsql.SplitTop(ex.Groups(3).Value, ","c)
                Dim am = Regex.Match(a, "^\s*(?:(@\w+)\s*=\s*)?(.*?)(\s+OUT(?:PUT)?)?\s*$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
                ' Empty parts, such as the single part from "EXEC p" with no arguments, are
                ' skipped.
                If am.Groups(2).Value = "" Then Continue For
                Dim src = pars.Find(Function(p) p.Name.Equals(am.Groups(2).Value, StringComparison.OrdinalIgnoreCase))
                ' A value naming a client parameter is bound by value; any other text is passed to
                ' CALL as SQL. Target is set only when OUTPUT is given and the name matched a
                ' client parameter.
                args.Add(New Arg With {.Name = am.Groups(1).Value, .Sql = If(src Is Nothing, am.Groups(2).Value, Nothing),
                                       .Value = src?.Value, .Target = If(am.Groups(3).Success, src, Nothing)})
            Next
            Dim status = CallProc(ex.Groups(2).Value, args, outs)
            Dim rv = pars.Find(Function(p) p.Name.Equals(ex.Groups(1).Value, StringComparison.OrdinalIgnoreCase))
            ' The procedure's status goes into the @rc parameter, which is then returned like any
            ' output parameter.
            If rv IsNot Nothing Then rv.Value = status : outs.Add(rv)
            Return
        End If
        Using c As New MySqlCommand(my, db)
            For Each p In pars
                ' All parameters are bound by name, whether or not the statement uses them.
                c.Parameters.AddWithValue(p.Name, p.Value)
            Next
            Using rd = c.ExecuteReader()
                SendResults(rd, inProc)
                ' RecordsAffected is read after all results are consumed.
                rows = rd.RecordsAffected
                ' Inside sp_executesql the count goes into a DONEINPROC, because Rpc closes with a
                ' DONEPROC that carries none.
                If inProc AndAlso rows >= 0 Then Done(&HFF, &H11, 0, rows)
            End Using
        End Using
    End Sub

    ''' <summary>CALLs a MariaDB procedure, matching the arguments to its declared parameters by name
    ''' (or by position when unnamed). Output values go into outs; returns the RETURN_VALUE status.</summary>
    Function CallProc(name As String, args As List(Of Arg), outs As List(Of Par)) As Integer
        ' Drops schema and quoting: "dbo.[p]" and "`p`" both become p.
        name = name.Split("."c).Last().Trim("["c, "]"c, "`"c)
        Dim decl As New List(Of (Name As String, Mode As String))
        ' ORDINAL_POSITION > 0 skips a function's return row. If no procedure of that name exists
        ' in the current database, decl is empty and no arguments are passed.
        Using c As New MySqlCommand("SELECT PARAMETER_NAME, PARAMETER_MODE FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @n AND ROUTINE_TYPE = 'PROCEDURE' AND ORDINAL_POSITION > 0 ORDER BY ORDINAL_POSITION", db)
            c.Parameters.AddWithValue("@n", name)
            Using rd = c.ExecuteReader()
                While rd.Read()
                    decl.Add((rd.GetString(0), rd.GetString(1)))
                End While
            End Using
        End Using
        Dim find = Function(i As Integer) As Arg
                       ' Matches an argument by name, ignoring @ and case. Failing that, it takes
                       ' the argument at the same position if that one is unnamed; otherwise the
                       ' result is Nothing.
                       Dim f = args.Find(Function(x) x.Name.TrimStart("@"c).Equals(decl(i).Name, StringComparison.OrdinalIgnoreCase))
                       Return If(f, If(i < args.Count AndAlso args(i).Name = "", args(i), Nothing))
                   End Function
        Dim sql As New StringBuilder, callArgs As New List(Of String), outVars As New List(Of String)
        Using c As New MySqlCommand("", db)
            For i = 0 To decl.Count - 1
                Dim a = find(i)
                ' A missing argument becomes NULL, SQL text is inlined, and a value is bound as
                ' @a<i>.
                Dim v = If(a Is Nothing, "NULL", If(a.Sql, "@a" & i))
                If a IsNot Nothing AndAlso a.Sql Is Nothing Then c.Parameters.AddWithValue("@a" & i, a.Value)
                If decl(i).Mode = "IN" Then
                    callArgs.Add(v)
                Else
                    ' OUT and INOUT parameters go through session variables, initialised for INOUT
                    ' only. For p(IN x, OUT y) with args (5, @r OUTPUT) this builds "SET @_o1 =
                    ' NULL; CALL `p`(@a0, @_o1)" and later "SELECT @_o1".
                    sql.Append($"SET @_o{i} = {If(decl(i).Mode = "INOUT", v, "NULL")}; ")
                    callArgs.Add("@_o" & i) : outVars.Add("@_o" & i)
                End If
            Next
            c.CommandText = sql.Append($"CALL `{name}`({String.Join(", ", callArgs)})").ToString()
            Using rd = c.ExecuteReader()
                SendResults(rd, True)
            End Using
        End Using
        ' With no OUT or INOUT parameters, the status is 0 and no further query runs.
        If outVars.Count = 0 Then Return 0
        Dim status = 0
        Using c As New MySqlCommand("SELECT " & String.Join(", ", outVars), db), rd = c.ExecuteReader()
            rd.Read()
            Dim k = 0
            For i = 0 To decl.Count - 1
                If decl(i).Mode = "IN" Then Continue For
                ' k counts only the non-IN parameters, matching the column order of the SELECT
                ' built from outVars.
                Dim v = rd.GetValue(k) : k += 1
                Dim a = find(i)
                If a?.Target IsNot Nothing Then a.Target.Value = v : outs.Add(a.Target)
                ' A status is taken only when the last declared parameter is an output named
                ' RETURN_VALUE and its value is not NULL.
                If i = decl.Count - 1 AndAlso decl(i).Name.Equals("RETURN_VALUE", StringComparison.OrdinalIgnoreCase) AndAlso Not IsDBNull(v) Then status = CInt(v)
            Next
        End Using
        Return status
    End Function

    ''' <summary>Sends every result set of a reader: COLMETADATA, ROWs, DONE(INPROC) with the row count.</summary>
    Sub SendResults(rd As MySqlDataReader, inProc As Boolean)
        Do
            If rd.FieldCount > 0 Then
                ' The column schema supplies the types, precisions and sizes that ColType maps
                ' into the COLMETADATA token.
                Dim cols = rd.GetColumnSchema()
                Dim types = cols.Select(Function(c) ColType(c)).ToArray()
                w.Write(CByte(&H81)) : w.Write(CUShort(cols.Count))
                For i = 0 To cols.Count - 1
                    ' Each column gets a 4-byte UserType of 0 and flags 1 (nullable).
                    w.Write(0) : w.Write(CUShort(1)) : WriteTI(types(i))
                    Dim cn = cols(i).ColumnName
                    ' The name is a B_VARCHAR with a one-byte character count, so it is cut to 128
                    ' characters.
                    BVar(If(cn.Length > 128, cn.Substring(0, 128), cn))
                Next
                Dim n = 0L
                While rd.Read()
                    w.Write(CByte(&HD1))
                    For i = 0 To cols.Count - 1
                        WriteVal(types(i), rd.GetValue(i))
                    Next
                    n += 1
                End While
                ' Status 0x11 means "more results follow" plus "count valid". Result sets without
                ' columns produce no tokens at all.
                Done(If(inProc, &HFF, &HFD), &H11, &HC1, n)
            End If
        Loop While rd.NextResult()
    End Sub

    ''' <summary>The TDS type of a MariaDB result column.</summary>
    Shared Function ColType(c As Common.DbColumn) As TI
        Dim t = c.DataType
        ' BOOLEAN is tinyint(1); MAX() or a subquery of one gives a wider TINYINT: both are bits
        If t Is GetType(Boolean) OrElse t Is GetType(SByte) Then Return New TI(&H68, 1)
        ' Unsigned TINYINT is sent as a 1-byte INTN.
        If t Is GetType(Byte) Then Return New TI(&H26, 1)
        If t Is GetType(Short) Then Return New TI(&H26, 2)
        If t Is GetType(UShort) OrElse t Is GetType(Integer) Then Return New TI(&H26, 4)
        ' an expression's BIGINT (a literal, COUNT(*)) is an int in T-SQL
        If t Is GetType(Long) OrElse t Is GetType(UInteger) Then Return New TI(&H26, If(String.IsNullOrEmpty(c.BaseColumnName), 4, 8))
        ' Unsigned BIGINT can exceed Int64, so it is sent as decimal(20,0).
        If t Is GetType(ULong) Then Return TI.Dec(20, 0)
        ' A missing precision or scale falls back to 38 and 0.
        If t Is GetType(Decimal) Then Return TI.Dec(If(c.NumericPrecision, 38), If(c.NumericScale, 0))
        If t Is GetType(Single) Then Return New TI(&H6D, 4)
        If t Is GetType(Double) Then Return New TI(&H6D, 8)
        If t Is GetType(Date) OrElse t Is GetType(DateTimeOffset) Then Return New TI(&H6F, 8)
        ' Binary columns are always sent as VARBINARY(MAX).
        If t Is GetType(Byte()) Then Return New TI(&HA5, &HFFFF)
        Dim size = If(c.ColumnSize, 0)
        ' Everything else becomes NVARCHAR, with the length in bytes. VARCHAR(50) gives L = 100,
        ' while over 4000 characters or an unknown size gives MAX.
        Return New TI(&HE7, If(size > 0 AndAlso size <= 4000, size * 2, &HFFFF))
    End Function

    '--- type encoding ---
    Shared Function ReadTI(r As BinaryReader) As TI
        ' The constructor's default collation is replaced by the one the client sends for
        ' character types.
        Dim t As New TI(r.ReadByte())
        Select Case t.T
            ' These types, including GUID (0x24), carry a single length byte.
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : t.L = r.ReadByte()
            Case &H6A, &H6C : t.L = r.ReadByte() : t.P = r.ReadByte() : t.S = r.ReadByte()
            Case &HE7, &HA7, &HEF, &HAF : t.L = r.ReadUInt16() : t.Coll = r.ReadBytes(5)
            Case &HA5, &HAD : t.L = r.ReadUInt16()
            Case Else : Throw New NotSupportedException("parameter type " & t.T)
        End Select
        Return t
    End Function

    Shared Function ReadVal(r As BinaryReader, t As TI) As Object
        If t.IsChars() Then
            Dim b As Byte() = Nothing
            ' MAX values are chunked: an 8-byte total length, where ULong.MaxValue means NULL,
            ' then chunks with Int32 lengths until a zero length.
            If t.L = &HFFFF Then
                If r.ReadUInt64() <> ULong.MaxValue Then
                    Dim ms As New MemoryStream
                    Do
                        Dim k = r.ReadInt32()
                        If k = 0 Then Exit Do
                        ms.Write(r.ReadBytes(k))
                    Loop
                    b = ms.ToArray()
                End If
            Else
                Dim k = r.ReadUInt16()
                ' A USHORT length of 0xFFFF means NULL.
                If k <> &HFFFF Then b = r.ReadBytes(k)
            End If
            If b Is Nothing Then Return DBNull.Value
            If t.T = &HE7 OrElse t.T = &HEF Then Return Encoding.Unicode.GetString(b)
            If t.T = &HA7 OrElse t.T = &HAF Then Return Ansi.GetString(b)
            Return b
        End If
        ' Fixed types start with an actual-length byte, where 0 means NULL.
        Dim n = r.ReadByte()
        If n = 0 Then Return DBNull.Value
        Select Case t.T
            ' The byte width selects the type, and a 4-byte int is widened to Long.
            Case &H26 : Return If(n = 1, r.ReadByte(), If(n = 2, r.ReadInt16(), If(n = 4, CLng(r.ReadInt32()), r.ReadInt64())))
            Case &H68 : Return r.ReadByte() <> 0
            Case &H6D : Return If(n = 4, CDbl(r.ReadSingle()), r.ReadDouble())
            ' Money is scaled by 10000. The 8-byte form sends the high 32 bits first, so 12.5
            ' arrives as 125000.
            Case &H6E : Return If(n = 4, r.ReadInt32(), (CLng(r.ReadInt32()) << 32) Or r.ReadUInt32()) / 10000D
            Case &H6F
                If n = 4 Then Return New Date(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
                ' datetime holds days since 1900-01-01 plus ticks of 1/300 second, so 300 ticks
                ' become 1000 ms.
                Return New Date(1900, 1, 1).AddDays(r.ReadInt32()).AddMilliseconds(Math.Round(r.ReadUInt32() * 10 / 3.0))
            Case &H6A, &H6C
                Dim sign = r.ReadByte()
                ' The magnitude is little-endian, and the appended zero byte keeps BigInteger
                ' non-negative. With scale 2, bytes 0x39 0x30 give 12345, then 123.45; a sign byte
                ' of 0 means negative.
                Dim v = CDec(New BigInteger(r.ReadBytes(n - 1).Concat({0}).ToArray())) / CDec(BigInteger.Pow(10, t.S))
                Return If(sign = 0, -v, v)
            Case Else : Return New Guid(r.ReadBytes(16))
        End Select
    End Function

    Sub WriteTI(t As TI)
        w.Write(t.T)
        Select Case t.T
            Case &H6A, &H6C : w.Write(CByte(t.L)) : w.Write(t.P) : w.Write(t.S)
            Case &HE7, &HA7, &HEF, &HAF : w.Write(CUShort(t.L)) : w.Write(t.Coll)
            Case &HA5, &HAD : w.Write(CUShort(t.L))
            ' INTN, BITN, FLTN, MONEYN, DATETIMN and GUID all take one length byte.
            Case Else : w.Write(CByte(t.L))
        End Select
    End Sub

    Sub WriteVal(t As TI, v As Object)
        Dim isNull = v Is Nothing OrElse IsDBNull(v)
        If t.IsChars() Then
            Dim b As Byte() = Nothing
            If Not isNull Then
                ' Bytes for a binary type are sent raw. Other values go through text: bytes are
                ' decoded as UTF-8, dates use yyyy-MM-dd HH:mm:ss, and all else goes through
                ' Convert.ToString.
                If TypeOf v Is Byte() AndAlso (t.T = &HA5 OrElse t.T = &HAD) Then
                    b = v
                Else
                    Dim s = If(TypeOf v Is Byte(), Encoding.UTF8.GetString(CType(v, Byte())), If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"), Convert.ToString(v)))
                    b = If(t.T = &HE7 OrElse t.T = &HEF, Encoding.Unicode.GetBytes(s), If(t.T = &HA5 OrElse t.T = &HAD, Encoding.UTF8.GetBytes(s), Ansi.GetBytes(s)))
                End If
            End If
            ' Non-MAX values carry a USHORT length, where 0xFFFF marks NULL.
            If t.L <> &HFFFF Then
                If isNull Then w.Write(UShort.MaxValue) Else w.Write(CUShort(b.Length)) : w.Write(b)
            ElseIf isNull Then
                w.Write(ULong.MaxValue)
            Else
                ' A MAX value is written as its total length, one chunk and the zero terminator.
                ' An empty value writes only the 0 total and the terminator.
                w.Write(CULng(b.Length))
                If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                w.Write(0)
            End If
            Return
        End If
        ' A NULL fixed value is a single zero length byte; otherwise the length byte is t.L.
        If isNull Then w.Write(CByte(0)) : Return
        w.Write(CByte(t.L))
        Select Case t.T
            Case &H26
                Select Case t.L
                    Case 1 : w.Write(CByte(v))
                    Case 2 : w.Write(CShort(v))
                    Case 4 : w.Write(CInt(v))
                    Case Else : w.Write(CLng(v))
                End Select
            Case &H68 : w.Write(CByte(If(CBool(v), 1, 0)))
            Case &H6D : If t.L = 4 Then w.Write(CSng(v)) Else w.Write(CDbl(v))
            ' The value is scaled by 10000. The 8-byte form writes the high half and then the low
            ' half, mirroring ReadVal.
            Case &H6E : Dim m = CLng(CDec(v) * 10000D) : If t.L = 4 Then w.Write(CInt(m)) Else w.Write(CInt(m >> 32)) : w.Write(CUInt(m And &HFFFFFFFFL))
            Case &H6F
                Dim d = CDate(v)
                If t.L = 4 Then
                    w.Write(CUShort((d.Date - New Date(1900, 1, 1)).TotalDays)) : w.Write(CUShort(d.TimeOfDay.TotalMinutes))
                Else
                    ' Milliseconds × 0.3 gives 1/300-second ticks: 1000 ms becomes 300.
                    w.Write(CInt((d.Date - New Date(1900, 1, 1)).TotalDays)) : w.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                End If
            Case &H6A, &H6C
                Dim d = Math.Round(CDec(v), t.S)
                w.Write(CByte(If(d < 0, 0, 1)))
                ' The value is first rounded to the column's scale, then the sign byte (1 for
                ' non-negative) is written. The magnitude is scaled to an integer and sized to L -
                ' 1 bytes: 123.45 at scale 2 becomes 12345 in 4 bytes when L is 5.
                Dim mag = New BigInteger(Math.Abs(d) * CDec(BigInteger.Pow(10, t.S))).ToByteArray()
                Array.Resize(mag, t.L - 1)
                w.Write(mag)
            Case Else : w.Write(CType(v, Guid).ToByteArray())
        End Select
    End Sub

    Shared Function Show(v As Object) As String
        Dim s = Convert.ToString(v)
        ' Keeps log lines short by cutting values to 100 characters.
        Return If(s.Length > 100, s.Substring(0, 100) & "...", s)
    End Function

    '--- tokens ---
    Sub BVar(s As String)
        ' The length byte counts UTF-16 characters, not bytes.
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub Done(token As Byte, status As Integer, cmd As Integer, count As Long)
        ' Writes DONE, DONEPROC or DONEINPROC depending on token, with an 8-byte row count.
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(cmd)) : w.Write(count)
    End Sub

    Sub Err(number As Integer, msg As String, cls As Byte)
        ' Capping the message at 4000 characters keeps the token's USHORT length (8000 message
        ' bytes plus the fixed fields) in range.
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        Dim server = "localhost"
        ' The length sums number (4), state, class, the message's USHORT length and bytes, the
        ' server and procedure names as B_VARCHAR, and the 4-byte line number.
        w.Write(CByte(&HAA)) : w.Write(CUShort(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + 4))
        w.Write(number) : w.Write(CByte(1)) : w.Write(cls)
        w.Write(CUShort(msg.Length)) : w.Write(Encoding.Unicode.GetBytes(msg))
        ' An empty procedure name and line number 1 are always sent.
        BVar(server) : BVar("") : w.Write(1)
    End Sub

    Sub EnvStr(type As Byte, nv As String, ov As String)
        ' The 3 covers the type byte and the two B_VARCHAR length bytes; the strings add 2 bytes
        ' per character.
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + (nv.Length + ov.Length) * 2)) : w.Write(type) : BVar(nv) : BVar(ov)
    End Sub

    Sub Env(type As Byte, nv As Byte(), ov As Byte())
        ' In the binary form, each value has a one-byte byte-length prefix.
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + nv.Length + ov.Length)) : w.Write(type)
        w.Write(CByte(nv.Length)) : w.Write(nv) : w.Write(CByte(ov.Length)) : w.Write(ov)
    End Sub
End Class

''' <summary>An argument of a procedure call: the procedure's parameter name (or "" by position), its
''' value (or SQL text), and the client parameter that receives an output value.</summary>
Class Arg
    ''' <summary>
    ''' When Sql is set, CallProc inlines it and ignores Value.
    ''' </summary>
    Public Name As String = "", Sql As String, Value As Object, Target As Par
End Class

''' <summary>Turns the T-SQL forms that reach the stand-in into MariaDB's.</summary>
Module Tsql
    ''' <summary>
    ''' Scans the text character by character, handling string literals, brackets, N prefixes and
    ''' statement separators, then rewrites dbo prefixes, identity functions, CONVERT and TOP with
    ''' regular expressions.
    ''' </summary>
    Function Translate(sql As String) As String
        Dim sb As New StringBuilder, i = 0, depth = 0
        While i < sql.Length
            Dim c = sql(i)
            depth += If(c = "("c, 1, If(c = ")"c, -1, 0))
            ' statements follow each other without a separator, a blank line between them
            If c = vbLf AndAlso depth = 0 AndAlso Regex.IsMatch(sql.Substring(i + 1), "^[ \t\r]*\n") AndAlso sb.ToString().Trim() <> "" AndAlso Not sb.ToString().TrimEnd().EndsWith(";") Then sb.Append(";"c)
            ' A literal is copied whole, and a doubled '' inside it does not end it.
            If c = "'"c Then
                Dim j = i + 1
                While j < sql.Length AndAlso (sql(j) <> "'"c OrElse (j + 1 < sql.Length AndAlso sql(j + 1) = "'"c))
                    j += If(sql(j) = "'"c, 2, 1)
                End While
                ' MariaDB treats backslash as an escape by default, so it is doubled to stay
                ' literal: 'C:\a' becomes 'C:\\a'.
                sb.Append(sql.Substring(i, Math.Min(j + 1, sql.Length) - i).Replace("\", "\\")) : i = j + 1 ' no escapes in T-SQL
                Continue While
            End If
            If c = "["c Then
                Dim j = sql.IndexOf("]"c, i)
                ' [Order Id] becomes `Order Id`.
                sb.Append("`"c).Append(sql, i + 1, j - i - 1).Append("`"c) : i = j + 1
                Continue While
            End If
            ' The N prefix is dropped only when it starts a token, so N'abc' becomes 'abc' but a
            ' name ending in n before a quote is left alone.
            If (c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c)) Then
                i += 1
                Continue While
            End If
            sb.Append(c) : i += 1
        End While
        ' Both `dbo`. (bracketed earlier) and bare dbo. are removed.
        Dim my = Regex.Replace(sb.ToString(), "(?i)(`dbo`|\bdbo)\.", "")
        my = Regex.Replace(my, "(?i)\bSCOPE_IDENTITY\(\)|@@IDENTITY\b", "LAST_INSERT_ID()")
        ' CONVERT(type, expr) -> CAST(expr AS type)
        Dim m = Regex.Match(my, "(?i)\bCONVERT\s*\(\s*(\w+)\s*(\([\d,\s]*\))?\s*,")
        ' Each pass rewrites the first remaining CONVERT and searches again from the start; the
        ' loop ends when none is left.
        While m.Success
            ' Starting after the comma, ScopeEnd stops at CONVERT's own closing parenthesis, which
            ' my.Substring(e) keeps.
            Dim e = ScopeEnd(my, m.Index + m.Length)
            Dim t = m.Groups(1).Value.ToLower(), size = m.Groups(2).Value
            ' CONVERT(varchar(10), x) becomes CAST(x AS CHAR(10)), and any int type or bit becomes
            ' SIGNED. Types not listed become DATETIME.
            t = If(t.EndsWith("int") OrElse t = "bit", "SIGNED", If(t = "decimal" OrElse t = "numeric", "DECIMAL" & size,
                If(t.Contains("char"), "CHAR" & size, If(t = "float" OrElse t = "real", "DOUBLE", If(t = "date", "DATE", "DATETIME")))))
            my = my.Substring(0, m.Index) & "CAST(" & my.Substring(m.Index + m.Length, e - m.Index - m.Length) & " AS " & t & my.Substring(e)
            m = Regex.Match(my, "(?i)\bCONVERT\s*\(\s*(\w+)\s*(\([\d,\s]*\))?\s*,")
        End While
        ' SELECT TOP (n) ... -> SELECT ... LIMIT n, at the end of the same (sub)query
        m = Regex.Match(my, "(?i)\bTOP\s*(?:\(([^()]+)\)|(\d+))")
        While m.Success
            ' The limit goes at the end of TOP's own query: a subquery's closing parenthesis, the
            ' ";" or the end of the text.
            Dim e = ScopeEnd(my, m.Index)
            ' "SELECT TOP 5 a FROM t; SELECT 1" becomes "SELECT  a FROM t LIMIT 5", a line break,
            ' then "; SELECT 1".
            my = my.Substring(0, m.Index) & my.Substring(m.Index + m.Length, e - m.Index - m.Length).TrimEnd() &
                 " LIMIT " & m.Groups(1).Value & m.Groups(2).Value & If(e < my.Length, vbLf, "") & my.Substring(e)
            m = Regex.Match(my, "(?i)\bTOP\s*(?:\(([^()]+)\)|(\d+))")
        End While
        Return my
    End Function

    ''' <summary>Where the (sub)query or parenthesis open at position i ends: its closing parenthesis,
    ''' the statement's ";" or the end of the text.</summary>
    Function ScopeEnd(s As String, i As Integer) As Integer
        Dim depth = 0, quoted = False
        While i < s.Length
            ' A doubled quote toggles twice, so escaped quotes inside a literal leave it quoted.
            If s(i) = "'"c Then quoted = Not quoted
            If Not quoted Then depth += If(s(i) = "("c, 1, If(s(i) = ")"c, -1, 0))
            ' Stops at the first unmatched ")" or at a ";" outside a literal, and returns s.Length
            ' if neither occurs.
            If depth < 0 OrElse (s(i) = ";"c AndAlso Not quoted) Then Exit While
            i += 1
        End While
        Return i
    End Function

    ''' <summary>Splits text at a separator outside parentheses and string literals.</summary>
    Function SplitTop(s As String, sep As Char) As List(Of String)
        Dim parts As New List(Of String), depth = 0, quoted = False, start = 0
        For i = 0 To s.Length - 1
            Dim c = s(i)
            If c = "'"c Then quoted = Not quoted
            If quoted Then Continue For
            If c = "("c Then depth += 1
            If c = ")"c Then depth -= 1
            If c = sep AndAlso depth = 0 Then parts.Add(s.Substring(start, i - start)) : start = i + 1
        Next
        ' There is always at least one part, and an empty string yields a single empty part.
        parts.Add(s.Substring(start))
        Return parts
    End Function
End Module
