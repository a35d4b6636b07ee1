' Stand-in for Microsoft SQL Server (speaks TDS to the program, hands the work to MariaDB):
' one client connection. Login, SQL batches, RPC calls of stored procedures and sp_executesql,
' transactions, and the session state (FMTONLY, NO_BROWSETABLE, DATEFORMAT); each request runs on
' the session's own MariaDB connection.
Friend Class TdsSession
    Implements IDisposable

    ''' <summary>An error that SQL Server itself would raise, with its number.</summary>
    Private Class SqlError
        Inherits Exception
        Public ReadOnly Number As Integer
        Public Sub New(number As Integer, message As String)
            MyBase.New(message)
            Me.Number = number
        End Sub
    End Class

    Private Class RpcParam
        Public Name As String, Output As Boolean, Type As TdsType, Value As Object, Ordinal As Integer
    End Class

    Private Const DONE As Byte = &HFD, DONEPROC As Byte = &HFE, DONEINPROC As Byte = &HFF
    Private ReadOnly w As TdsWire
    Private db As MySqlConnection
    Private fmtOnly, browse, dmy As Boolean
    Private tran, lastTran As Long
    Private proc As String = ""

    Public Sub New(stream As Stream)
        w = New TdsWire(stream)
    End Sub

    Public Sub Run()
        Dim body As Byte() = Nothing, reset As Boolean
        Do
            Dim type = w.ReadMessage(body, reset)
            If type < 0 Then Return
            If reset Then ResetSession()
            Select Case type
                Case &H12 : PreLogin()
                Case &H10 : If Not Login(body) Then Return
                Case 1 : Request(Sub() RunText(Encoding.Unicode.GetString(body, SkipHeaders(body), body.Length - SkipHeaders(body)), Nothing, DONE), DONE)
                Case 3 : Request(Sub() Rpc(body), DONEPROC)
                Case &HE : Request(Sub() TranRequest(body), DONE)
                ' An attention is answered at once with DONE and its attention flag, and no work
                ' is cancelled, whereas SQL Server stops the running request.
                Case 6 : w.Done(DONE, &H20, 0, 0)
                Case Else : Request(Sub() Throw New SqlError(50000, "TDS message type " & type & " is not supported"), DONE)
            End Select
            w.Flush()
        Loop
    End Sub

    Private Shared Function SkipHeaders(b As Byte()) As Integer
        Return BitConverter.ToInt32(b, 0)
    End Function

    ''' <summary>Runs one request; an error goes to the client as an ERROR token and ends it.</summary>
    Private Sub Request(body As Action, doneToken As Byte)
        proc = ""
        Try
            body()
            w.Done(doneToken, 0, 0, 0)
        Catch ex As Exception
            ' MariaDB's own error numbers reach the client as they are, so they differ from the
            ' numbers SQL Server raises for the same fault; severity is always 16.
            Dim number = If(TypeOf ex Is MySqlException, CType(ex, MySqlException).Number, If(TypeOf ex Is SqlError, CType(ex, SqlError).Number, 50000))
            If Not (TypeOf ex Is MySqlException OrElse TypeOf ex Is SqlError) Then Console.Error.WriteLine(ex.ToString())
            w.Message(&HAA, number, 16, ex.Message, proc)
            w.Done(doneToken, 2, 0, 0)
        End Try
    End Sub

    Private Sub PreLogin()
        ' VERSION 11.0.2100, ENCRYPTION not supported, INSTOPT, THREADID, MARS off
        Dim data As Byte()() = {New Byte() {11, 0, 8, 52, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim pos = data.Length * 5 + 1
        For i = 0 To data.Length - 1
            w.Out.Write(CByte(i))
            w.Out.Write(CByte(pos >> 8)) : w.Out.Write(CByte(pos And 255))
            w.Out.Write(CByte(0)) : w.Out.Write(CByte(data(i).Length))
            pos += data(i).Length
        Next
        w.Out.Write(CByte(&HFF))
        For Each d In data : w.Out.Write(d) : Next
    End Sub

    ''' <summary>LOGIN7: opens the catalog the login names on MariaDB. The login is accepted as it
    ''' is given (its name kept in @SUSER_SNAME); the password is neither read nor decoded.</summary>
    Private Function Login(b As Byte()) As Boolean
        w.PacketSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(b, 8)))
        Dim catalog = Encoding.Unicode.GetString(b, BitConverter.ToUInt16(b, 68), 2 * BitConverter.ToUInt16(b, 70))
        ' With no catalog in the login the database ElroNix is opened, where SQL Server falls back
        ' to the login's default database.
        If catalog = "" Then catalog = "ElroNix"
        ' Any password is taken, unlike SQL Server, which fails a wrong one with error 18456.
        Try
            db = New MySqlConnection(MariaDb(catalog))
            db.Open()
            Exec("SET SESSION sql_mode = CONCAT(@@sql_mode, ',PIPES_AS_CONCAT,NO_BACKSLASH_ESCAPES')")
            ' The login's name, as SUSER_SNAME() gives it (the procedures write it to DatenAnlageVon)
            Using c As New MySqlCommand("SET @SUSER_SNAME = @n", db)
                c.Parameters.AddWithValue("@n", Encoding.Unicode.GetString(b, BitConverter.ToUInt16(b, 40), 2 * BitConverter.ToUInt16(b, 42)))
                c.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            w.Message(&HAA, 4060, 11, "Cannot open database """ & catalog & """ requested by the login. The login failed. " & ex.Message)
            w.Done(DONE, 2, 0, 0)
            w.Flush()
            Return False
        End Try
        w.EnvChange(1, catalog, "master")
        ' The collation is sent empty, where SQL Server sends five collation bytes.
        w.EnvChangeBytes(7, TdsType.Collation, {})
        w.EnvChange(2, "us_english", "")
        w.Token(&HAD, Sub(x)
                          x.Out.Write(CByte(1))
                          x.Out.Write(New Byte() {&H74, 0, 0, 4})
                          x.BVarChar("Microsoft SQL Server")
                          x.Out.Write(New Byte() {11, 0, 8, 52})
                      End Sub)
        w.EnvChange(4, CStr(w.PacketSize), "4096")
        w.Done(DONE, 0, 0, 0)
        w.Flush()
        Return True
    End Function

    ''' <summary>What sp_reset_connection does for a pooled connection taken up again.</summary>
    Private Sub ResetSession()
        ' Temporary tables and MariaDB session variables survive here, while sp_reset_connection
        ' also drops the session's temporary tables.
        If tran <> 0 Then Exec("ROLLBACK")
        tran = 0 : fmtOnly = False : browse = False : dmy = False
    End Sub

    Private Sub Exec(sql As String)
        Using c As New MySqlCommand(sql, db)
            c.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Transaction manager requests: begin, commit, rollback (ENVCHANGE with the descriptor).</summary>
    Private Sub TranRequest(b As Byte())
        Dim r As New TdsReader(b, SkipHeaders(b))
        Dim req = r.U16()
        Select Case req
            Case 5
                Dim iso = r.U8()
                If iso >= 1 AndAlso iso <= 4 Then Exec("SET TRANSACTION ISOLATION LEVEL " & {"READ UNCOMMITTED", "READ COMMITTED", "REPEATABLE READ", "SERIALIZABLE"}(iso - 1))
                ' START TRANSACTION in MariaDB commits a transaction already open, while SQL
                ' Server nests a second BEGIN TRANSACTION inside the first.
                Exec("START TRANSACTION")
                lastTran += 1 : tran = lastTran
                w.EnvChangeBytes(8, BitConverter.GetBytes(tran), {})
            Case 7, 8
                Exec(If(req = 7, "COMMIT", "ROLLBACK"))
                w.EnvChangeBytes(CByte(If(req = 7, 9, 10)), {}, BitConverter.GetBytes(tran))
                tran = 0
            Case Else
                ' Other requests, such as save points and distributed transactions, are refused
                ' with 50000, though SQL Server serves them.
                Throw New SqlError(50000, "transaction request " & req & " is not supported")
        End Select
    End Sub

    ''' <summary>An RPC: sp_executesql (a text command with parameters) or a stored procedure.</summary>
    Private Sub Rpc(b As Byte())
        Dim r As New TdsReader(b, SkipHeaders(b)), name As String
        Dim n = r.U16()
        If n = &HFFFF Then
            Dim id = r.U16()
            ' Of the numbered system procedures only 10 is run; others, such as sp_prepare and
            ' sp_execute, become #id names that fail as unknown procedures, while SQL Server runs
            ' them.
            name = If(id = 10, "sp_executesql", "#" & id)
        Else
            name = r.Chars(n)
        End If
        r.U16()
        Dim ps As New List(Of RpcParam)
        While Not r.AtEnd AndAlso r.B(r.Pos) < &H80
            Dim p As New RpcParam With {.Name = r.Chars(r.U8()), .Ordinal = ps.Count}
            p.Output = (r.U8() And 1) <> 0
            p.Type = TdsType.Read(r)
            p.Value = p.Type.ReadValue(r)
            ps.Add(p)
        End While
        Dim pname = TSql.Tokenize(name).Where(Function(t) t.Kind = "w"c OrElse t.Kind = "q"c).Last().Text
        If pname.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            ' SET options inside sp_executesql hold only until it ends, as in SQL Server
            Dim saved = {fmtOnly, browse, dmy}
            Try
                ' The second parameter, the declaration list, is skipped: values are bound by name
                ' with no check against it, unlike SQL Server.
                RunText(CStr(ps(0).Value), ps.Skip(2).ToList(), DONEINPROC)
            Finally
                fmtOnly = saved(0) : browse = saved(1) : dmy = saved(2)
            End Try
            ReturnValues(0, ps.Skip(2).ToList(), Nothing)
        Else
            CallProc(pname, ps)
        End If
    End Sub

    ''' <summary>Runs T-SQL text statement by statement; each result set and each statement's count
    ''' goes out with the given DONE token.</summary>
    Private Sub RunText(sql As String, ps As List(Of RpcParam), doneToken As Byte)
        For Each p In TSql.Translate(sql, dmy)
            Select Case p.Kind
                Case "set"
                    ' SET NOCOUNT is recognised but changes nothing, so row counts still go out,
                    ' unlike SQL Server under NOCOUNT ON.
                    If p.Name = "FMTONLY" Then fmtOnly = p.Value = "ON"
                    If p.Name = "NO_BROWSETABLE" Then browse = p.Value = "ON"
                    If p.Name = "DATEFORMAT" Then dmy = p.Value = "DMY"
                Case "backup", "restore"
                    If Not fmtOnly Then BackupRestore(p, ps)
                Case "sql"
                    If fmtOnly AndAlso Not p.IsQuery Then Continue For
                    Using c As New MySqlCommand(p.Sql, db)
                        If ps IsNot Nothing Then
                            For Each x In ps
                                c.Parameters.AddWithValue(x.Name, x.Value)
                            Next
                        End If
                        Using rd = c.ExecuteReader()
                            If Not SendResults(rd, doneToken) Then
                                rd.Close()
                                Dim verb = Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, p.Sql.TrimStart().Split(" "c)(0).ToUpperInvariant())
                                w.Done(doneToken, If(verb < 0, 1, &H11), If(verb < 0, 0, &HC3 + verb), Math.Max(0, rd.RecordsAffected))
                            End If
                        End Using
                    End Using
            End Select
        Next
    End Sub

    ''' <summary>Sends each result set of the reader: COLMETADATA (with TABNAME and COLINFO in browse
    ''' mode), its rows unless FMTONLY is on, and a DONE with the row count. False when there was none.</summary>
    Private Function SendResults(rd As MySqlDataReader, doneToken As Byte) As Boolean
        Dim any = False
        Do
            If rd.FieldCount = 0 Then Continue Do
            any = True
            Dim cols = rd.GetColumnSchema()
            Dim types = cols.Select(Function(c) TdsType.Of(c)).ToArray()
            w.Out.Write(CByte(&H81))
            w.Out.Write(CUShort(cols.Count))
            For i = 0 To cols.Count - 1
                types(i).NotNull = cols(i).AllowDBNull = False
                w.Out.Write(0)
                w.Out.Write(CUShort(If(types(i).NotNull, 0, 1) Or If(cols(i).IsAutoIncrement = True, &H10, &H8)))
                types(i).WriteInfo(w.Out)
                w.BVarChar(cols(i).ColumnName)
            Next
            If browse Then BrowseInfo(cols)
            Dim n = 0L
            Dim vals(types.Length - 1) As Object
            While Not fmtOnly AndAlso rd.Read()
                rd.GetValues(vals) ' before the row starts, so a value MariaDB can't give ends no row halfway
                w.Out.Write(CByte(&HD1))
                For i = 0 To types.Length - 1
                    types(i).WriteValue(w.Out, vals(i))
                Next
                n += 1
            End While
            w.Done(doneToken, &H11, &HC1, n)
        Loop While rd.NextResult()
        Return any
    End Function

    ''' <summary>TABNAME and COLINFO: each column's base table and column, key and expression flags,
    ''' as SqlCommandBuilder reads them through GetSchemaTable.</summary>
    Private Sub BrowseInfo(cols As IReadOnlyList(Of Common.DbColumn))
        Dim tables = cols.Select(Function(c) c.BaseTableName).Where(Function(x) Not String.IsNullOrEmpty(x)).Distinct().ToList()
        w.Token(&HA4, Sub(x)
                          For Each t In tables
                              x.Out.Write(CByte(1))
                              x.USVarChar(t)
                          Next
                      End Sub)
        w.Token(&HA5, Sub(x)
                          For i = 0 To cols.Count - 1
                              Dim c = cols(i), tn = tables.IndexOf(c.BaseTableName) + 1
                              Dim diff = tn > 0 AndAlso Not String.IsNullOrEmpty(c.BaseColumnName) AndAlso c.BaseColumnName <> c.ColumnName
                              x.Out.Write(CByte(i + 1))
                              x.Out.Write(CByte(tn))
                              x.Out.Write(CByte(If(tn = 0, 4, 0) Or If(c.IsKey = True AndAlso tn > 0, 8, 0) Or If(diff, &H20, 0)))
                              If diff Then x.BVarChar(c.BaseColumnName)
                          Next
                      End Sub)
    End Sub

    ''' <summary>CALL of a MariaDB procedure: the RPC's parameters matched by name (@Name is p_Name),
    ''' OUT and INOUT through session variables, @RETURN_VALUE as the return status. Under FMTONLY
    ''' it runs in a transaction that is rolled back, so only its result sets' metadata goes out.</summary>
    Private Sub CallProc(name As String, ps As List(Of RpcParam))
        proc = name
        Dim decl As New List(Of KeyValuePair(Of String, String)), found = False
        Using c As New MySqlCommand("SELECT p.PARAMETER_NAME, p.PARAMETER_MODE FROM information_schema.ROUTINES r LEFT JOIN information_schema.PARAMETERS p ON p.SPECIFIC_SCHEMA = r.ROUTINE_SCHEMA AND p.SPECIFIC_NAME = r.ROUTINE_NAME AND p.ORDINAL_POSITION > 0 " &
                "WHERE r.ROUTINE_SCHEMA = DATABASE() AND r.ROUTINE_NAME = @n AND r.ROUTINE_TYPE = 'PROCEDURE' ORDER BY p.ORDINAL_POSITION", db)
            c.Parameters.AddWithValue("@n", name)
            Using rd = c.ExecuteReader()
                While rd.Read()
                    found = True
                    If Not rd.IsDBNull(0) Then decl.Add(New KeyValuePair(Of String, String)(rd.GetString(0), rd.GetString(1)))
                End While
            End Using
        End Using
        If Not found Then Throw New SqlError(2812, "Could not find stored procedure '" & name & "'.")
        Dim byName = New Dictionary(Of String, RpcParam)(StringComparer.OrdinalIgnoreCase)
        For Each p In ps
            Dim k = "p_" & p.Name.TrimStart("@"c)
            If Not decl.Any(Function(d) d.Key.Equals(k, StringComparison.OrdinalIgnoreCase)) Then Throw New SqlError(8145, p.Name & " is not a parameter for procedure " & name & ".")
            Dim d0 = decl.First(Function(d) d.Key.Equals(k, StringComparison.OrdinalIgnoreCase))
            If p.Output AndAlso d0.Value = "IN" Then Throw New SqlError(8162, "The formal parameter """ & p.Name & """ was not declared as an OUTPUT parameter, but the actual parameter passed in requested output.")
            byName(k) = p
        Next
        Dim sets = "SET @RETURN_VALUE = 0, @TSQL = NULL", args As New List(Of String), outs As New Dictionary(Of String, String)
        Using c As New MySqlCommand("", db)
            For i = 0 To decl.Count - 1
                Dim p As RpcParam = Nothing
                byName.TryGetValue(decl(i).Key, p)
                ' A parameter the call leaves out becomes NULL, whereas SQL Server uses the
                ' declared default or raises error 201.
                c.Parameters.AddWithValue("@a" & i, If(p Is Nothing, DBNull.Value, p.Value))
                If decl(i).Value = "IN" Then
                    args.Add("@a" & i)
                Else
                    sets &= ", @o" & i & " = @a" & i
                    args.Add("@o" & i)
                    If p IsNot Nothing AndAlso p.Output Then outs(p.Name) = "@o" & i
                End If
            Next
            c.CommandText = sets & "; CALL `" & name & "`(" & String.Join(", ", args) & ")"
            If fmtOnly Then Exec(If(tran <> 0, "SAVEPOINT fmtonly", "START TRANSACTION"))
            Try
                Using rd = c.ExecuteReader()
                    SendResults(rd, DONEINPROC)
                    rd.Close()
                    If rd.RecordsAffected > 0 AndAlso Not fmtOnly Then w.Done(DONEINPROC, &H11, &HC5, rd.RecordsAffected)
                End Using
            Finally
                If fmtOnly Then Exec(If(tran <> 0, "ROLLBACK TO SAVEPOINT fmtonly", "ROLLBACK"))
            End Try
        End Using
        If fmtOnly Then
            ReturnValues(0, New List(Of RpcParam), Nothing)
            Return
        End If
        Dim names = {"@RETURN_VALUE", "@TSQL"}.Concat(outs.Values).ToList(), vals As New Dictionary(Of String, Object)
        Using c As New MySqlCommand("SELECT " & String.Join(", ", names), db)
            Using rd = c.ExecuteReader()
                rd.Read()
                For i = 0 To names.Count - 1
                    vals(names(i)) = rd.GetValue(i)
                Next
            End Using
        End Using
        ' A procedure that leaves T-SQL in @TSQL (BACKUP DATABASE, RESTORE DATABASE) has the stand-in run it.
        If Not IsDBNull(vals("@TSQL")) Then RunText(Encoding.UTF8.GetString(If(TryCast(vals("@TSQL"), Byte()), Encoding.UTF8.GetBytes(vals("@TSQL").ToString()))), Nothing, DONEINPROC)
        Dim ret = vals("@RETURN_VALUE")
        ReturnValues(If(IsDBNull(ret), 0, Convert.ToInt32(If(TypeOf ret Is Byte(), Encoding.UTF8.GetString(CType(ret, Byte())), ret), CultureInfo.InvariantCulture)),
                     ps.Where(Function(p) p.Output).ToList(), Function(p) vals(outs(p.Name)))
    End Sub

    ''' <summary>RETURNSTATUS and a RETURNVALUE for each output parameter.</summary>
    Private Sub ReturnValues(status As Integer, outs As List(Of RpcParam), value As Func(Of RpcParam, Object))
        w.Out.Write(CByte(&H79))
        w.Out.Write(status)
        For Each p In outs.Where(Function(x) x.Output)
            Dim t = p.Type.ForOutput()
            w.Out.Write(CByte(&HAC))
            w.Out.Write(CUShort(p.Ordinal))
            w.BVarChar(p.Name)
            w.Out.Write(CByte(1))
            w.Out.Write(0)
            w.Out.Write(CUShort(1))
            t.WriteInfo(w.Out)
            t.WriteValue(w.Out, If(value Is Nothing, p.Value, value(p)))
        Next
    End Sub

    ''' <summary>BACKUP DATABASE ... TO DISK through mariadb-dump; RESTORE DATABASE ... FROM DISK
    ''' through the mariadb client.</summary>
    Private Sub BackupRestore(p As Piece, ps As List(Of RpcParam))
        ' BACKUP writes a MariaDB SQL dump rather than a SQL Server backup file, and its WITH
        ' options are ignored; RESTORE takes no database name from the statement, since the dump
        ' file's own statements decide which database is recreated, unlike SQL Server.
        Dim path = p.Value
        If path.StartsWith("@") Then
            path = CStr(ps.First(Function(x) x.Name.Equals(path, StringComparison.OrdinalIgnoreCase)).Value)
        Else
            path = path.Substring(1, path.Length - 2).Replace("''", "'")
        End If
        Dim args = "--no-defaults --default-character-set=utf8mb4 --socket=""" & Program.Socket & """ --user=""" & Program.User & """"
        Dim backup = p.Kind = "backup"
        Dim si As New ProcessStartInfo(If(backup, "mariadb-dump", "mariadb"),
            args & If(backup, " --routines --single-transaction --add-drop-database --databases """ & p.Name & """ --result-file=""" & path & """", "")) With {
            .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardInput = Not backup}
        Dim err As String
        Try
            If Not backup AndAlso Not File.Exists(path) Then Throw New IOException("Cannot open backup device '" & path & "'.")
            Using pr = Process.Start(si)
                If Not backup Then
                    Using f = File.OpenRead(path)
                        f.CopyTo(pr.StandardInput.BaseStream)
                    End Using
                    pr.StandardInput.Close()
                End If
                err = pr.StandardError.ReadToEnd()
                pr.WaitForExit()
                If pr.ExitCode = 0 Then Return
            End Using
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ComponentModel.Win32Exception
            err = ex.Message
        End Try
        Throw New SqlError(3013, p.Kind.ToUpperInvariant() & " DATABASE is terminating abnormally. " & err)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        db?.Dispose()
    End Sub
End Class
