' Stand-in for Microsoft SQL Server (speaks TDS to the program, hands the work to MariaDB):
' turns the T-SQL the program sends into MariaDB SQL by rewriting tokens, and picks out the
' statements the stand-in runs itself (session SETs, USE, ALTER DATABASE, BACKUP, RESTORE).
Friend Class Tok
    ''' <summary>w word, q quoted name, s string, n number, o operator, space (blanks and comments).</summary>
    Public Kind As Char
    Public Text As String

    Public Sub New(kind As Char, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub

    Public Function [Is](ParamArray words As String()) As Boolean
        Return Kind = "w"c AndAlso words.Any(Function(x) String.Equals(x, Text, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

''' <summary>One statement: MariaDB SQL, or one the stand-in runs itself (Kind set, noop, backup, restore).</summary>
Friend Class Piece
    Public Kind As String = "sql", Sql As String, Name As String, Value As String
    Public ReadOnly Property IsQuery As Boolean
        Get
            Return Kind = "sql" AndAlso Regex.IsMatch(Sql, "^\s*(\(\s*)*(SELECT|WITH)\b", RegexOptions.IgnoreCase)
        End Get
    End Property
End Class

Friend Module TSql
    Private ReadOnly Clauses As String() = {"FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "INTO", "EXCEPT", "INTERSECT", "FOR", "OPTION"}
    Private ReadOnly Starts As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "SET", "ALTER", "USE", "BACKUP", "RESTORE", "EXEC", "EXECUTE", "CREATE", "DROP", "DECLARE"}
    Private ReadOnly SetOptions As String() = {"FMTONLY", "NO_BROWSETABLE", "DATEFORMAT", "NOCOUNT"}

    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0
        While i < s.Length
            Dim c = s(i), j = i + 1
            Dim nx = If(j < s.Length, s(j), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : End While
                r.Add(New Tok(" "c, " "))
            ElseIf c = "-"c AndAlso nx = "-"c Then
                j = s.IndexOf(ControlChars.Lf, i) : If j < 0 Then j = s.Length
                r.Add(New Tok(" "c, " "))
            ElseIf c = "/"c AndAlso nx = "*"c Then
                j = s.IndexOf("*/", i + 2) : j = If(j < 0, s.Length, j + 2)
                r.Add(New Tok(" "c, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                Dim b = If(c = "'"c, i, i + 1)
                j = b + 1
                While j < s.Length AndAlso Not (s(j) = "'"c AndAlso (j + 1 >= s.Length OrElse s(j + 1) <> "'"c))
                    j += If(s(j) = "'"c, 2, 1)
                End While
                j = Math.Min(j + 1, s.Length)
                r.Add(New Tok("s"c, s.Substring(b, j - b)))
            ElseIf c = "["c OrElse c = """"c OrElse c = "`"c Then
                Dim close = If(c = "["c, "]"c, c)
                Dim sb As New StringBuilder
                While j < s.Length AndAlso Not (s(j) = close AndAlso (j + 1 >= s.Length OrElse s(j + 1) <> close))
                    If s(j) = close Then j += 1
                    sb.Append(s(j)) : j += 1
                End While
                j = Math.Min(j + 1, s.Length)
                r.Add(New Tok("q"c, sb.ToString()))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0) : j += 1 : End While
                r.Add(New Tok("w"c, s.Substring(i, j - i)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                r.Add(New Tok("n"c, s.Substring(i, j - i)))
            Else
                If "<>!|".IndexOf(c) >= 0 AndAlso "=>|".IndexOf(nx) >= 0 Then j += 1
                r.Add(New Tok("o"c, s.Substring(i, j - i)))
            End If
            i = j
        End While
        Return r
    End Function

    ''' <summary>The batch's statements, each turned into MariaDB SQL or into a statement the stand-in runs.</summary>
    Public Function Translate(sql As String, dmy As Boolean) As List(Of Piece)
        Dim t = Tokenize(sql), r As New List(Of Piece), cur As New List(Of Tok), depth = 0, i = 0
        Dim flush = Sub()
                        If cur.Any(Function(x) x.Kind <> " "c) Then r.Add(New Piece With {.Sql = Rewrite(cur, dmy)})
                        cur = New List(Of Tok)
                    End Sub
        While i < t.Count
            Dim k = Sig(t, i), k2 = Sig(t, k)
            If t(i).Text = "(" Then depth += 1
            If t(i).Text = ")" Then depth -= 1
            If depth > 0 OrElse t(i).Kind = " "c Then
                cur.Add(t(i)) : i += 1 : Continue While
            End If
            Dim p As Piece = Nothing
            If t(i).Text = ";" Then
                i += 1
            ElseIf t(i).Is("SET") AndAlso k > 0 AndAlso t(k).Is(SetOptions) Then
                p = New Piece With {.Kind = "set", .Name = t(k).Text.ToUpperInvariant(), .Value = t(k2).Text.ToUpperInvariant()}
                i = k2 + 1
            ElseIf t(i).Is("USE") Then
                p = New Piece With {.Kind = "noop"} : i = k + 1
            ElseIf t(i).Is("ALTER") AndAlso k > 0 AndAlso t(k).Is("DATABASE") Then
                p = New Piece With {.Kind = "noop"} : i = Options(t, Sig(t, Sig(t, Sig(t, k2))))
            ElseIf t(i).Is("BACKUP", "RESTORE") AndAlso k > 0 AndAlso t(k).Is("DATABASE") Then
                ' BACKUP DATABASE name TO DISK = path / RESTORE DATABASE name FROM DISK = path, then WITH ...
                Dim pathAt = Sig(t, Sig(t, Sig(t, Sig(t, k2))))
                p = New Piece With {.Kind = t(i).Text.ToLowerInvariant(), .Name = t(k2).Text, .Value = t(pathAt).Text}
                i = Options(t, pathAt + 1)
            ElseIf t(i).Is("sp_helpdb") OrElse (t(i).Is("EXEC", "EXECUTE") AndAlso k > 0 AndAlso t(k).Is("sp_helpdb")) Then
                Dim at = If(t(i).Is("sp_helpdb"), k, k2)
                Dim name = If(at > 0 AndAlso t(at).Kind <> "o"c, t(at).Text.Trim("'"c), Nothing)
                p = New Piece With {.Sql = "SELECT SCHEMA_NAME AS name, CONCAT('Status=ONLINE, Updateability=READ_WRITE, UserAccess=MULTI_USER, Collation=', DEFAULT_COLLATION_NAME) AS status, DEFAULT_CHARACTER_SET_NAME AS charset FROM information_schema.SCHEMATA" &
                    If(name Is Nothing, "", " WHERE SCHEMA_NAME = '" & name.Replace("'", "''") & "'")}
                i = If(name IsNot Nothing, at + 1, If(at > 0, at, t.Count))
            Else
                cur.Add(t(i)) : i += 1 : Continue While
            End If
            flush()
            If p IsNot Nothing Then r.Add(p)
        End While
        flush()
        Return r
    End Function

    ''' <summary>Past a WITH list of options (WITH ROLLBACK IMMEDIATE, WITH RECOVERY, INIT, ...).</summary>
    Private Function Options(t As List(Of Tok), i As Integer) As Integer
        If i < 0 OrElse i >= t.Count Then Return t.Count
        Dim k = Sig(t, i - 1)
        If k < 0 OrElse Not t(k).Is("WITH") Then Return i
        k = Sig(t, k)
        While k > 0 AndAlso t(k).Text <> ";" AndAlso Not t(k).Is(Starts)
            i = k + 1 : k = Sig(t, k)
        End While
        Return i
    End Function

    ''' <summary>The index of the next token after i that is no blank, or -1.</summary>
    Private Function Sig(t As List(Of Tok), i As Integer) As Integer
        If i < 0 Then Return -1
        For j = i + 1 To t.Count - 1
            If t(j).Kind <> " "c Then Return j
        Next
        Return -1
    End Function

    Private Function Close(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).Text = "(" Then d += 1
            If t(j).Text = ")" Then d -= 1 : If d = 0 Then Return j
        Next
        Return t.Count - 1
    End Function

    Private Function Name(s As String) As String
        Return "`" & s.Replace("`", "``") & "`"
    End Function

    Private Function Rewrite(t As List(Of Tok), dmy As Boolean) As String
        ' master.dbo. and dbo. prefixes; names in master.dbo.sysdatabases and dbo.sysobjects are MariaDB's catalog
        For i = t.Count - 1 To 0 Step -1
            Dim k = Sig(t, i)
            If (t(i).Is("dbo", "master") OrElse (t(i).Kind = "q"c AndAlso t(i).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase))) AndAlso k > 0 AndAlso t(k).Text = "." Then
                t.RemoveRange(i, k - i + 1)
            ElseIf t(i).Is("sysdatabases") Then
                ' This sysdatabases has only a name column; SQL Server's also has dbid, crdate and
                ' more.
                t(i) = New Tok("o"c, "(SELECT SCHEMA_NAME AS name FROM information_schema.SCHEMATA) AS sysdatabases")
            ElseIf t(i).Is("sysobjects") Then
                ' Here id is the table name, not SQL Server's integer object ID, and xtype is only
                ' V or U.
                t(i) = New Tok("o"c, "(SELECT TABLE_NAME AS id, TABLE_NAME AS name, IF(TABLE_TYPE = 'VIEW', 'V', 'U') AS xtype FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE()) AS sysobjects")
            End If
        Next
        For i = t.Count - 1 To 0 Step -1
            Dim k = Sig(t, i), x = t(i)
            If x.Kind = "w"c AndAlso k > 0 AndAlso t(k).Text = "(" Then
                If k > i + 1 Then t.RemoveRange(i + 1, k - i - 1) : k = i + 1
                Dim e = Close(t, k), args = String.Concat(t.Skip(k + 1).Take(e - k - 1).Select(Function(a) a.Text))
                If x.Is("ISNULL") Then
                    x.Text = "IFNULL"
                ElseIf x.Is("GETDATE") Then
                    x.Text = "NOW(3)" : t.RemoveRange(k, e - k + 1)
                ElseIf x.Is("SCOPE_IDENTITY") Then
                    x.Text = "LAST_INSERT_ID"
                ElseIf x.Is("SOUNDEX") Then
                    t.Insert(e + 1, New Tok("o"c, ", 4)")) : t.Insert(i, New Tok("o"c, "LEFT("))
                ElseIf x.Is("object_id") Then
                    ' sysobjects above identifies an object by its name
                    Dim n = args.Trim("'"c).Replace("[", "").Replace("]", "").Split("."c).Last()
                    ' object_id yields the bare name as a string even for a missing object, where
                    ' SQL Server yields an integer ID or NULL.
                    t.RemoveRange(i, e - i + 1) : t.Insert(i, New Tok("s"c, "'" & n & "'"))
                ElseIf x.Is("OBJECTPROPERTY") Then
                    ' Only IsView is told apart; any other property tests for a table, unlike SQL
                    ' Server's OBJECTPROPERTY.
                    Dim v = If(args.IndexOf("View", StringComparison.OrdinalIgnoreCase) >= 0, "V", "U")
                    t.RemoveRange(i, e - i + 1) : t.Insert(i, New Tok("o"c, "(sysobjects.xtype = '" & v & "')"))
                End If
            ElseIf x.Is("DELETE") AndAlso k > 0 AndAlso (t(k).Kind = "q"c OrElse (t(k).Kind = "w"c AndAlso Not t(k).Is("FROM"))) Then
                t.Insert(k, New Tok("w"c, "FROM ")) ' T-SQL's DELETE table WHERE ...
            ElseIf x.Is("@@IDENTITY") Then
                x.Text = "LAST_INSERT_ID()"
            ElseIf x.Text = "+" AndAlso ((k > 0 AndAlso t(k).Kind = "s"c) OrElse Prev(t, i, "s"c)) Then
                x.Text = "||"
            ElseIf x.Kind = "s"c AndAlso dmy Then
                ' Under DATEFORMAT DMY only literals shaped d.m.yyyy, with an optional time, are
                ' reordered; in SQL Server the setting governs every date string it converts.
                Dim m = Regex.Match(x.Text, "^'(\d{1,2})\.(\d{1,2})\.(\d{4})((?: \d{1,2}:\d{2}(?::\d{2})?)?)'$")
                If m.Success Then x.Text = "'" & m.Groups(3).Value & "-" & m.Groups(2).Value & "-" & m.Groups(1).Value & m.Groups(4).Value & "'"
            End If
        Next
        For i = t.Count - 1 To 0 Step -1
            If t(i).Is("SELECT") Then FixSelect(t, i)
        Next
        Return String.Concat(t.Select(Function(x) If(x.Kind = "q"c, Name(x.Text), x.Text)))
    End Function

    Private Function Prev(t As List(Of Tok), i As Integer, kind As Char) As Boolean
        For j = i - 1 To 0 Step -1
            If t(j).Kind <> " "c Then Return t(j).Kind = kind
        Next
        Return False
    End Function

    ''' <summary>SELECT TOP n becomes LIMIT n; a select item alias = expression becomes expression AS alias.</summary>
    Private Sub FixSelect(t As List(Of Tok), s As Integer)
        Dim i = Sig(t, s), limit As String = Nothing
        If i > 0 AndAlso t(i).Is("DISTINCT", "ALL") Then i = Sig(t, i)
        If i > 0 AndAlso t(i).Is("TOP") Then
            Dim j = Sig(t, i), e = If(t(j).Text = "(", Close(t, j), j)
            limit = String.Concat(t.Skip(j).Take(e - j + 1).Select(Function(x) x.Text)).Trim("("c, ")"c)
            t.RemoveRange(i, e - i + 1)
        End If
        Dim items As New List(Of Integer) From {s + 1}, d = 0, p = s + 1
        While p < t.Count
            If t(p).Text = "(" Then d += 1
            If t(p).Text = ")" Then d -= 1
            If d < 0 OrElse (d = 0 AndAlso (t(p).Text = ";" OrElse t(p).Is(Clauses))) Then Exit While
            If d = 0 AndAlso t(p).Text = "," Then items.Add(p + 1)
            p += 1
        End While
        items.Add(p + 1)
        For n = items.Count - 2 To 0 Step -1
            Dim a = items(n), b = items(n + 1) - 1, f = Sig(t, a - 1)
            If f > 0 AndAlso t(f).Is("DISTINCT", "ALL") Then f = Sig(t, f)
            Dim g = Sig(t, f)
            If f > 0 AndAlso g > 0 AndAlso g < b AndAlso t(g).Text = "=" AndAlso (t(f).Kind = "q"c OrElse t(f).Kind = "s"c OrElse (t(f).Kind = "w"c AndAlso Not t(f).Text.StartsWith("@"))) Then
                Dim nm = New Tok("q"c, t(f).Text.Trim("'"c))
                Dim expr = t.Skip(g + 1).Take(b - g - 1).ToList()
                t.RemoveRange(f, b - f)
                t.InsertRange(f, expr.Concat({New Tok(" "c, " "), New Tok("w"c, "AS"), New Tok(" "c, " "), nm, New Tok(" "c, " ")}))
            End If
        Next
        If limit Is Nothing Then Return
        d = 0 : p = s
        While p < t.Count
            If t(p).Text = "(" Then d += 1
            If t(p).Text = ")" Then d -= 1
            If d < 0 OrElse t(p).Text = ";" Then Exit While
            p += 1
        End While
        t.Insert(p, New Tok("o"c, " LIMIT " & limit & " "))
    End Sub
End Module
