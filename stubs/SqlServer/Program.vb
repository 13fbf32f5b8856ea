' A stand-in for SQL Server, for this project's tests and start only: it is not SQL Server.
' It speaks the part of TDS 7.4 that System.Data.SqlClient uses and runs every statement on SQLite.
' Usage: SqlServer.exe PORT DATAFILE [file.sql ...]; the .sql files run when DATAFILE is new.
Module Program
    Const IC As RegexOptions = RegexOptions.IgnoreCase
    Dim Cs As String
    ReadOnly U As Encoding = Encoding.Unicode
    ' TYPE_INFO of each result kind: 1 INT, 2 BIT, 3 FLOAT, 4 NVARCHAR(MAX), 5 BIGINT.
    ReadOnly TI As Byte()() = {Nothing, New Byte() {&H26, 4}, New Byte() {&H68, 1}, New Byte() {&H6D, 8},
        New Byte() {&HE7, 255, 255, 9, 4, &HD0, 0, &H34}, New Byte() {&H26, 8}}
    ' T-SQL to SQLite, applied outside string literals.
    ReadOnly Rep As String(,) = {{"\bINT\s+IDENTITY\s*\([^)]*\)\s*PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT"},
        {"\(\s*MAX\s*\)", ""}, {"\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY", "last_insert_rowid()"},
        {"\bISNULL\s*\(", "IFNULL("}, {"\bLEN\s*\(", "LENGTH("}, {"(\[dbo\]|\bdbo)\.", ""}}
    ' A line starting with one of these begins a new statement, unless the text before forbids it.
    ReadOnly StartRx As New Regex("\G\n[ \t]*(SELECT|INSERT|UPDATE|DELETE|CREATE|DROP|ALTER)\b", IC)
    ReadOnly NoSplitRx As New Regex("\b(UNION|ALL|EXCEPT|INTERSECT|AS)\s*$|^\s*(INSERT(?![\s\S]*\b(VALUES|SELECT)\b)|WITH)\b", IC)

    ''' <summary>
    ''' Unlike SQL Server, which opens the database named at login, every connection here opens the
    ''' one SQLite file given as the second argument, and the .sql files run only when that file is
    ''' missing.
    ''' </summary>
    Sub Main(a As String())
        Cs = "Data Source=" & a(1)
        If Not File.Exists(a(1)) Then
            Try
                Using c As New SqliteConnection(Cs)
                    c.Open()
                    For Each f In a.Skip(2)
                        For Each s In Stmts(File.ReadAllText(f))
                            Using q As New SqliteCommand(s, c)
                                q.ExecuteNonQuery()
                            End Using
                        Next
                    Next
                End Using
            Catch
                File.Delete(a(1))
                Throw
            End Try
        End If
        ' Only the loopback address is bound, so no other machine can connect, unlike a SQL Server
        ' instance listening on its network addresses.
        Dim l As New TcpListener(IPAddress.Loopback, CInt(a(0)))
        l.Start()
        Console.WriteLine("listening on 127.0.0.1:" & a(0))
        Console.Out.Flush()
        Do
            Dim t As New Thread(AddressOf Serve)
            t.IsBackground = True
            t.Start(l.AcceptTcpClient())
        Loop
    End Sub

    Function Fill(n As Stream, b As Byte()) As Boolean
        Dim k = 0
        Do While k < b.Length
            Dim c = n.Read(b, k, b.Length - k)
            If c <= 0 Then Return False
            k += c
        Loop
        Return True
    End Function

    ' One client connection: read each message (all its packets), answer it. A pooled connection's
    ' reset bit in the packet status needs nothing here: no session state is kept.
    Sub Serve(o As Object)
        Dim n = DirectCast(o, TcpClient).GetStream(), db As New SqliteConnection(Cs)
        Try
            db.Open()
            Do
                Dim h(7) As Byte, m As New MemoryStream
                Do
                    If Not Fill(n, h) Then Exit Try
                    Dim b(h(2) * 256 + h(3) - 9) As Byte
                    If Not Fill(n, b) Then Exit Try
                    m.Write(b, 0, b.Length)
                Loop Until (h(1) And 1) = 1
                Dim p = m.ToArray(), os As New MemoryStream, w As New BinaryWriter(os)
                Try
                    Select Case h(0)
                        Case 18 ' PRELOGIN: version, encryption not supported
                            w.Write(New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, 255, 16, 0, 0, 0, 0, 0, 2})
                        Case 16 ' LOGIN7: any login; collation ENVCHANGE, LOGINACK (TDS 7.4), DONE
                            w.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0, &HAD, 22, 0, 1, &H74, 0, 0, 4, 6})
                            w.Write(U.GetBytes("SQLite"))
                            w.Write(16)
                            Done(w, 0, 0)
                        Case 1 ' SQL batch, after ALL_HEADERS
                            Dim k = BitConverter.ToInt32(p, 0)
                            Run(db, U.GetString(p, k, p.Length - k), New Dictionary(Of String, Object), w)
                        Case 3 ' RPC sp_executesql: @stmt, @params, then the parameters
                            Rpc(db, p, w)
                        Case 6 ' attention
                            Done(w, &H20, 0)
                        Case Else
                            Throw New NotSupportedException("message type " & h(0))
                    End Select
                Catch e As Exception
                    Err(w, e.Message)
                    Done(w, 2, 0)
                End Try
                ' Answer in packets of at most 4096 bytes.
                Dim r = os.ToArray(), j = 0, id = 1
                Do
                    Dim c = Math.Min(4088, r.Length - j)
                    n.Write(New Byte() {4, If(j + c = r.Length, 1, 0), (c + 8) >> 8, (c + 8) And 255, 0, 0, id And 255, 0}, 0, 8)
                    n.Write(r, j, c)
                    j += c
                    id += 1
                Loop While j < r.Length
            Loop
        Catch
        End Try
        db.Close()
        DirectCast(o, TcpClient).Close()
    End Sub

    Sub Rpc(db As SqliteConnection, p As Byte(), w As BinaryWriter)
        Dim k = BitConverter.ToInt32(p, 0), nl = BitConverter.ToUInt16(p, k), q = "", i = 0
        Dim ps As New Dictionary(Of String, Object)
        k += If(nl = 65535, 4, 2 + nl * 2) + 2
        Do While k < p.Length
            Dim nm = U.GetString(p, k + 1, p(k) * 2), v As Object = DBNull.Value
            k += 2 + p(k) * 2
            Dim t = p(k)
            If t = &HE7 Then ' NVARCHAR, PLP when its maximum length is 0xFFFF
                Dim ml = BitConverter.ToUInt16(p, k + 1), c = 0
                k += 8
                If ml = 65535 Then
                    Dim s As New MemoryStream
                    k += 8
                    If BitConverter.ToInt64(p, k - 8) <> -1 Then
                        Do
                            c = BitConverter.ToInt32(p, k)
                            s.Write(p, k + 4, c)
                            k += 4 + c
                        Loop While c > 0
                        v = U.GetString(s.ToArray())
                    End If
                Else
                    c = BitConverter.ToUInt16(p, k)
                    k += 2
                    If c <> 65535 Then v = U.GetString(p, k, c) : k += c
                End If
            ElseIf t = &H63 Then ' NTEXT (a long @stmt)
                Dim c = BitConverter.ToInt32(p, k + 10)
                k += 14
                If c <> -1 Then v = U.GetString(p, k, c) : k += c
            ElseIf t = &H26 OrElse t = &H68 Then ' INTN, BITN
                Dim c = p(k + 2)
                k += 3
                If c = 1 Then v = CLng(p(k)) Else If c = 4 Then v = BitConverter.ToInt32(p, k) Else If c = 8 Then v = BitConverter.ToInt64(p, k)
                k += c
            Else
                Throw New NotSupportedException("parameter type " & t)
            End If
            i += 1
            If i = 1 Then q = v Else If i > 2 Then ps(nm) = v
        Loop
        Run(db, q, ps, w)
    End Sub

    ' Runs each statement of a batch; a failing one ends the batch with ERROR and DONE(error).
    Sub Run(db As SqliteConnection, sql As String, ps As Dictionary(Of String, Object), w As BinaryWriter)
        Dim l = Stmts(sql)
        If l.Count = 0 Then Done(w, 0, 0)
        For i = 0 To l.Count - 1
            Dim more = If(i < l.Count - 1, 1, 0), pos = w.BaseStream.Position
            Try
                Using c As New SqliteCommand(l(i), db)
                    For Each x In ps
                        c.Parameters.AddWithValue(x.Key, x.Value)
                    Next
                    Using r = c.ExecuteReader()
                        Dim fc = r.FieldCount
                        If fc = 0 Then
                            ' The DONE count flag 0x10 is set only for INSERT, UPDATE and DELETE,
                            ' so other statements without columns, such as CREATE, report no row
                            ' count to the client.
                            Done(w, more Or If(Regex.IsMatch(l(i), "^\s*(INSERT|UPDATE|DELETE)\b", IC), &H10, 0), r.RecordsAffected)
                            Continue For
                        End If
                        Dim d(fc - 1) As String, kd(fc - 1) As Integer, rows As New List(Of Object())
                        For j = 0 To fc - 1
                            d(j) = r.GetDataTypeName(j).ToUpper
                        Next
                        ' Raw values: Mono.Data.Sqlite would read the text 'True' in a BIT column as False.
                        Do While r.Read
                            Dim v(fc - 1) As Object
                            For j = 0 To fc - 1
                                If r.IsDBNull(j) Then
                                ElseIf d(j).Contains("BIT") Then
                                    Try
                                        v(j) = r.GetString(j)
                                    Catch
                                        v(j) = r.GetInt64(j)
                                    End Try
                                Else
                                    v(j) = r.GetValue(j)
                                End If
                            Next
                            rows.Add(v)
                        Loop
                        ' The kind comes from the declared type, else from the values.
                        For j = 0 To fc - 1
                            Dim t = d(j), z = If(t.Contains("BIT"), 2, If(t.Contains("INT"), 1,
                                If(Regex.IsMatch(t, "CHAR|TEXT|CLOB"), 4, If(Regex.IsMatch(t, "REAL|FLOA|DOUB"), 3, 0))))
                            Dim dz = z
                            For Each v In rows
                                Dim x = v(j)
                                If x Is Nothing OrElse dz > 1 Then
                                ElseIf TypeOf x Is Long OrElse TypeOf x Is Integer Then
                                    ' Column types come from the declared type and then from the
                                    ' returned values: an INT column with a value above
                                    ' Int32.MaxValue, say 3000000000, is sent as BIGINT, and an
                                    ' undeclared column becomes NVARCHAR(MAX). SQL Server fixes
                                    ' each type from the query alone.
                                    If Math.Abs(CDbl(x)) > Integer.MaxValue AndAlso z < 3 Then z = 5 Else If z = 0 Then z = 1
                                ElseIf dz = 0 Then
                                    z = If(TypeOf x Is Double AndAlso z <> 4, 3, 4)
                                End If
                            Next
                            kd(j) = If(z = 0, 4, z)
                        Next
                        w.Write(CByte(&H81))
                        w.Write(CShort(fc))
                        For j = 0 To fc - 1
                            Dim nm = r.GetName(j)
                            ' A column name that fails this pattern, such as one with a hyphen or
                            ' starting with a digit, is sent empty, while SQL Server sends the
                            ' name as written.
                            If Not Regex.IsMatch(nm, "^[^\W\d][\w ]{0,120}$") Then nm = ""
                            w.Write(0)
                            w.Write(CShort(1))
                            w.Write(TI(kd(j)))
                            w.Write(CByte(nm.Length))
                            w.Write(U.GetBytes(nm))
                        Next
                        For Each v In rows
                            w.Write(CByte(&HD1))
                            For j = 0 To fc - 1
                                Dim x = v(j), z = kd(j)
                                If z = 4 Then
                                    If x Is Nothing Then
                                        w.Write(-1L)
                                    Else
                                        Dim b = U.GetBytes(x.ToString)
                                        w.Write(CLng(b.Length))
                                        If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                                        w.Write(0)
                                    End If
                                ElseIf x Is Nothing Then
                                    w.Write(CByte(0))
                                Else
                                    w.Write(TI(z)(1))
                                    If z = 1 Then w.Write(CInt(x)) Else If z = 2 Then w.Write(CBool(x)) Else If z = 3 Then w.Write(CDbl(x)) Else w.Write(CLng(x))
                                End If
                            Next
                        Next
                        Done(w, more Or &H10, rows.Count)
                    End Using
                End Using
            Catch e As Exception
                w.BaseStream.SetLength(pos)
                Err(w, e.Message.Split(ChrW(10)).Last)
                Done(w, 2, 0)
                ' The first failing statement ends the whole batch, while in SQL Server many
                ' statement errors, such as a constraint violation, let the rest of the batch run.
                Return
            End Try
        Next
    End Sub

    Sub Done(w As BinaryWriter, s As Integer, n As Long)
        w.Write(CByte(&HFD))
        w.Write(CShort(s))
        w.Write(CShort(0))
        w.Write(n)
    End Sub

    ' ERROR token: number 50000, state 1, class 16, message, no server or procedure name, line 1.
    Sub Err(w As BinaryWriter, s As String)
        w.Write(CByte(&HAA))
        w.Write(CShort(s.Length * 2 + 14))
        w.Write(50000)
        w.Write(CShort(&H1001))
        w.Write(CShort(s.Length))
        w.Write(U.GetBytes(s))
        w.Write(CShort(0))
        w.Write(1)
    End Sub

    ' Splits a T-SQL batch into SQLite statements: at ';', GO lines, and lines that begin a statement.
    Function Stmts(q As String) As List(Of String)
        ' GO lines are taken as separators here, though SQL Server itself rejects GO as a syntax
        ' error.
        q = Regex.Replace(q, "^\s*GO\s*$", ";", IC Or RegexOptions.Multiline)
        Dim b As New StringBuilder, d = 0, s = False, l As New List(Of String)
        Dim f = Sub()
                    Dim t = Tr(b.ToString)
                    If t.Trim <> "" Then l.Add(t)
                    b.Clear()
                End Sub
        For i = 0 To q.Length - 1
            Dim c = q(i)
            If c = "'"c Then s = Not s
            If Not s Then
                If c = "("c Then d += 1
                If c = ")"c Then d -= 1
                If c = ";"c Then f() : Continue For
                If d = 0 AndAlso StartRx.IsMatch(q, i) AndAlso Not NoSplitRx.IsMatch(b.ToString) Then f()
            End If
            b.Append(c)
        Next
        f()
        Return l
    End Function

    ' Translates one statement; TOP n becomes LIMIT n at its end.
    Function Tr(s As String) As String
        Dim p = s.Split("'"c), n = "", ct = Regex.IsMatch(s, "^\s*CREATE\s+TABLE\b", IC)
        For i = 0 To p.Length - 1 Step 2
            Dim x = p(i)
            For j = 0 To Rep.GetUpperBound(0)
                x = Regex.Replace(x, Rep(j, 0), Rep(j, 1), IC)
            Next
            Dim m = Regex.Match(x, "\bTOP\s*\(?\s*(\d+)\s*\)?", IC)
            If n = "" AndAlso m.Success Then n = " LIMIT " & m.Groups(1).Value : x = x.Remove(m.Index, m.Length)
            If i < p.Length - 1 Then x = Regex.Replace(x, "\bN$", "")
            If ct Then x = Regex.Replace(x, "\bN?(VAR)?CHAR\b(\s*\(\s*\d+\s*\))?|\bN?TEXT\b", "$0 COLLATE CI", IC)
            p(i) = x
        Next
        Return String.Join("'", p).TrimEnd & n
    End Function

    ' Text columns compare as SQL Server's default collation does: case-insensitively, accents kept.
    ' Mono.Data.Sqlite registers these attributed functions on every connection itself.
    <SqliteFunction(Name:="CI", FuncType:=FunctionType.Collation)>
    Class Ci
        Inherits SqliteFunction
        Public Overrides Function Compare(a As String, b As String) As Integer
            Return String.Compare(a, b, StringComparison.InvariantCultureIgnoreCase)
        End Function
    End Class

    ' LIKE with % and _, case-insensitive as the collation above.
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Class CiLike
        Inherits SqliteFunction
        Public Overrides Function Invoke(a As Object()) As Object
            If a(0) Is DBNull.Value OrElse a(1) Is DBNull.Value Then Return DBNull.Value
            ' Only % and _ act as wildcards; SQL Server's [..] character ranges and ESCAPE are
            ' matched here as literal text.
            Dim r = "^" & Regex.Escape(a(0).ToString).Replace("%", ".*").Replace("_", ".") & "$"
            Return If(Regex.IsMatch(a(1).ToString, r, IC Or RegexOptions.Singleline Or RegexOptions.CultureInvariant), 1, 0)
        End Function
    End Class
End Module
