' Stand-in for the Jet/SQL Server engine behind System.Data.OleDb (see OleDb.vb): turns the Jet and
' SQL Server SQL the program sends into SQLite SQL, converts values on the way in and out, and
' registers the SQLite functions the translated SQL calls (NOW, GETDATE, DATEADD, DATEDIFF,
' JETFORMAT, SQLCONVERT). Dates are stored as ISO text 'yyyy-MM-dd HH:mm:ss'.
Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Friend Class Statement
            Public Text As String
            Public ParameterCount As Integer
            Public Sub New(text As String, parameterCount As Integer)
                Me.Text = text
                Me.ParameterCount = parameterCount
            End Sub
        End Class

        Private Enum Kind
            Space
            Word
            Str
            Num
            Ident
            DateLit
            Param
            Sym
        End Enum

        Private Structure Tok
            Public Kind As Kind
            Public Text As String   ' as written
            Public Value As String  ' string content, or ISO text of a date literal
            Public Sub New(kind As Kind, text As String, Optional value As String = Nothing)
                Me.Kind = kind
                Me.Text = text
                Me.Value = value
            End Sub
        End Structure

        Private ReadOnly _t As List(Of Tok)
        Private ReadOnly _conn As OleDbConnection
        Private _params As Integer

        Private Sub New(tokens As List(Of Tok), conn As OleDbConnection)
            _t = tokens
            _conn = conn
        End Sub

#Region " Dates "

        Friend Const IsoFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly IsoFormats() As String = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF"}
        Private Shared ReadOnly TextFormats() As String = {"d-MMM-yyyy H:mm:ss", "d-MMM-yyyy H:mm", "d-MMM-yyyy", "d MMM yyyy", "d MMM yyyy H:mm", "d MMM yyyy H:mm:ss"}

        Friend Shared Function Iso(d As Date) As String
            Return d.ToString(IsoFormat, Globalization.CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function TryParseIso(s As String, ByRef d As Date) As Boolean
            Return Date.TryParseExact(s.Trim(), IsoFormats, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)
        End Function

        ' The date texts the program writes: dd-MMM-yyyy HH:mm:ss, dd MMM yyyy[ HH:mm[:ss]], the
        ' culture's short date (with or without a time), and ISO text.
        Friend Shared Function TryParseDate(s As String, ByRef d As Date) As Boolean
            If s Is Nothing Then Return False
            s = s.Trim()
            If s.Length < 6 OrElse s.Length > 30 OrElse Not Char.IsDigit(s(0)) Then Return False
            If TryParseIso(s, d) Then Return True
            For Each c As Globalization.CultureInfo In {Globalization.CultureInfo.CurrentCulture, Globalization.CultureInfo.InvariantCulture}
                Dim sd As String = c.DateTimeFormat.ShortDatePattern
                Dim formats As New List(Of String)(TextFormats)
                formats.AddRange({sd, sd & " H:mm:ss", sd & " H:mm", sd & " " & c.DateTimeFormat.LongTimePattern})
                If Date.TryParseExact(s, formats.ToArray(), c, Globalization.DateTimeStyles.AllowWhiteSpaces, d) Then Return True
            Next
            Return False
        End Function

        ' A value from SQLite (ISO text, or a number of days as Jet keeps them) as a Date.
        Friend Shared Function ToDate(v As Object, ByRef d As Date) As Boolean
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return False
            If TypeOf v Is Date Then d = CDate(v) : Return True
            If TypeOf v Is String Then Return TryParseDate(CStr(v), d)
            If TypeOf v Is Long OrElse TypeOf v Is Double Then d = Date.FromOADate(CDbl(v)) : Return True
            Return False
        End Function

#End Region

#Region " Values in and out "

        ' A parameter value as SQLite keeps it.
        Friend Shared Function ToSqlite(v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is Date Then Return Iso(CDate(v))
            ' Booleans are stored as 1 and 0, while Jet keeps a true Yes/No value as -1, so SQL
            ' comparing such a column with -1 finds no true rows here.
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v)
            If TypeOf v Is Guid OrElse TypeOf v Is Char Then Return v.ToString()
            If TypeOf v Is String Then
                Dim d As Date
                ' Any string parameter that parses as a date is stored as ISO text, even for a
                ' text column, where Jet and SQL Server keep the string as given.
                If TryParseDate(CStr(v), d) Then Return Iso(d)
            End If
            Return v
        End Function

        ' The type a declared column type reads back as; Nothing when the column has none.
        Private Shared Function DeclaredType(decl As String) As Type
            decl = decl.ToUpperInvariant()
            If decl = "" Then Return Nothing
            If decl.Contains("DATE") OrElse decl.Contains("TIME") Then Return GetType(Date)
            If decl.StartsWith("BIT") OrElse decl.StartsWith("BOOL") OrElse decl = "YESNO" OrElse decl = "LOGICAL" Then Return GetType(Boolean)
            If decl.Contains("BIGINT") Then Return GetType(Long)
            If decl.Contains("INT") OrElse decl = "LONG" OrElse decl = "COUNTER" OrElse decl = "AUTOINCREMENT" Then Return GetType(Integer)
            If decl.Contains("REAL") OrElse decl.Contains("FLOA") OrElse decl.Contains("DOUB") Then Return GetType(Double)
            If decl.Contains("NUMERIC") OrElse decl.Contains("DECIMAL") OrElse decl.Contains("MONEY") OrElse decl.Contains("CURRENCY") Then Return GetType(Decimal)
            If decl.Contains("BLOB") OrElse decl.Contains("BINARY") OrElse decl.Contains("IMAGE") OrElse decl.Contains("OLE") Then Return GetType(Byte())
            Return GetType(String)
        End Function

        ' The type of a column without a declared type (an expression), from its values.
        Private Shared Function GuessType(rows As List(Of Object()), i As Integer) As Type
            Dim hasInt, hasReal, hasText, hasBlob As Boolean, allDates As Boolean = True
            Dim fitsInt As Boolean = True
            For Each row As Object() In rows
                Dim v As Object = row(i)
                If TypeOf v Is Long Then
                    hasInt = True
                    If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then fitsInt = False
                ElseIf TypeOf v Is Double Then
                    hasReal = True
                ElseIf TypeOf v Is String Then
                    hasText = True
                    Dim d As Date
                    If Not TryParseIso(CStr(v), d) Then allDates = False
                ElseIf TypeOf v Is Byte() Then
                    hasBlob = True
                End If
            Next
            If hasBlob Then Return GetType(Byte())
            If hasText Then Return If(hasInt OrElse hasReal, GetType(Object), If(allDates, GetType(Date), GetType(String)))
            If hasReal Then Return GetType(Double)
            If hasInt Then Return If(fitsInt, GetType(Integer), GetType(Long))
            Return GetType(String)
        End Function

        Private Shared Function Coerce(v As Object, t As Type) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If t Is GetType(Object) OrElse v.GetType() Is t Then Return v
            Try
                If t Is GetType(Date) Then
                    Dim d As Date
                    If ToDate(v, d) Then Return d
                    Return DBNull.Value
                End If
                If t Is GetType(Boolean) Then
                    If TypeOf v Is String Then
                        Select Case CStr(v).Trim().ToUpperInvariant()
                            Case "TRUE", "YES", "-1", "1" : Return True
                            Case "FALSE", "NO", "0" : Return False
                            Case Else : Return DBNull.Value
                        End Select
                    End If
                    Return Convert.ToDouble(v) <> 0
                End If
                If t Is GetType(String) Then Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                If t Is GetType(Byte()) Then Return If(TypeOf v Is String, Text.Encoding.UTF8.GetBytes(CStr(v)), DBNull.Value)
                Return Convert.ChangeType(v, t, Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return DBNull.Value
            End Try
        End Function

        ' Reads a whole result set: DATETIME columns as Date, BIT as Boolean, INT as Integer.
        Friend Shared Function ReadTable(r As Mono.Data.Sqlite.SqliteDataReader) As DataTable
            Dim n As Integer = r.FieldCount
            Dim types(n - 1) As Type
            For i As Integer = 0 To n - 1
                types(i) = DeclaredType(If(r.GetDataTypeName(i), ""))
            Next
            Dim rows As New List(Of Object())
            While r.Read()
                Dim row(n - 1) As Object
                For i As Integer = 0 To n - 1
                    Try
                        row(i) = r.GetValue(i)
                    Catch ex As Exception
                        Try
                            row(i) = r.GetString(i)
                        Catch ex2 As Exception
                            row(i) = DBNull.Value
                        End Try
                    End Try
                Next
                rows.Add(row)
            End While
            Dim table As New DataTable()
            For i As Integer = 0 To n - 1
                If types(i) Is Nothing Then types(i) = GuessType(rows, i)
                Dim name As String = r.GetName(i), unique As String = name, k As Integer = 0
                While table.Columns.Contains(unique)
                    k += 1
                    unique = name & k
                End While
                table.Columns.Add(unique, types(i))
            Next
            table.BeginLoadData()
            For Each row As Object() In rows
                For i As Integer = 0 To n - 1
                    row(i) = Coerce(row(i), types(i))
                Next
                table.LoadDataRow(row, True)
            Next
            table.EndLoadData()
            Return table
        End Function

#End Region

#Region " Tokens "

        Private Shared Function Tokenize(sql As String) As List(Of Tok)
            Dim list As New List(Of Tok)
            Dim i As Integer = 0, n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i), j As Integer = i + 1
                If Char.IsWhiteSpace(c) Then
                    While j < n AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                    list.Add(New Tok(Kind.Space, sql.Substring(i, j - i)))
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < n AndAlso sql(j) = "'"c) Then
                    If c <> "'"c Then j += 1
                    Dim sb As New Text.StringBuilder()
                    While j < n
                        If sql(j) = "'"c Then
                            If j + 1 < n AndAlso sql(j + 1) = "'"c Then
                                sb.Append("'"c) : j += 2
                                Continue While
                            End If
                            j += 1
                            Exit While
                        End If
                        sb.Append(sql(j)) : j += 1
                    End While
                    list.Add(New Tok(Kind.Str, sql.Substring(i, j - i), sb.ToString()))
                ElseIf c = "["c OrElse c = """"c Then
                    Dim close As Integer = sql.IndexOf(If(c = "["c, "]"c, """"c), j)
                    j = If(close < 0, n, close + 1)
                    list.Add(New Tok(Kind.Ident, sql.Substring(i, j - i)))
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, j) > 0 Then
                    Dim close As Integer = sql.IndexOf("#"c, j)
                    Dim d As Date
                    Dim inner As String = sql.Substring(j, close - j)
                    If TryParseDate(inner, d) OrElse Date.TryParse(inner, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                        j = close + 1
                        list.Add(New Tok(Kind.DateLit, sql.Substring(i, j - i), Iso(d)))
                    Else
                        list.Add(New Tok(Kind.Sym, "#"))
                    End If
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < n AndAlso Char.IsDigit(sql(j))) Then
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c OrElse
                                          ((sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c)) OrElse
                                          ((sql(j) = "-"c OrElse sql(j) = "+"c) AndAlso (sql(j - 1) = "e"c OrElse sql(j - 1) = "E"c)))
                        j += 1
                    End While
                    list.Add(New Tok(Kind.Num, sql.Substring(i, j - i)))
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "$"c) : j += 1 : End While
                    list.Add(New Tok(Kind.Word, sql.Substring(i, j - i)))
                ElseIf c = "?"c Then
                    list.Add(New Tok(Kind.Param, "?"))
                ElseIf c = "@"c AndAlso j < n AndAlso (Char.IsLetter(sql(j)) OrElse sql(j) = "_"c) Then
                    While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c) : j += 1 : End While
                    list.Add(New Tok(Kind.Param, sql.Substring(i, j - i)))
                Else
                    If j < n AndAlso {"<>", "<=", ">=", "!=", "||"}.Contains(sql.Substring(i, 2)) Then j += 1
                    list.Add(New Tok(Kind.Sym, sql.Substring(i, j - i)))
                End If
                i = j
            End While
            Return list
        End Function

        Private Function NextTok(i As Integer, b As Integer) As Integer
            While i < b AndAlso _t(i).Kind = Kind.Space : i += 1 : End While
            Return i
        End Function

        Private Function PrevTok(i As Integer, a As Integer) As Integer
            i -= 1
            While i >= a AndAlso _t(i).Kind = Kind.Space : i -= 1 : End While
            Return i
        End Function

        Private Function IsWord(i As Integer, b As Integer, ParamArray words() As String) As Boolean
            Return i < b AndAlso _t(i).Kind = Kind.Word AndAlso words.Contains(_t(i).Text.ToUpperInvariant())
        End Function

        Private Function IsSym(i As Integer, b As Integer, s As String) As Boolean
            Return i < b AndAlso _t(i).Kind = Kind.Sym AndAlso _t(i).Text = s
        End Function

        ' The index of the ")" that closes the "(" at i.
        Private Function Closing(i As Integer, b As Integer) As Integer
            Dim depth As Integer = 0
            For j As Integer = i To b - 1
                If IsSym(j, b, "(") Then depth += 1
                If IsSym(j, b, ")") Then
                    depth -= 1
                    If depth = 0 Then Return j
                End If
            Next
            Throw New InvalidOperationException("Syntax error (missing operator) in query expression.")
        End Function

        ' Where the SELECT at i ends: the ")" around it, or the end of the range.
        Private Function EndOfSelect(i As Integer, b As Integer) As Integer
            Dim depth As Integer = 0
            For j As Integer = i + 1 To b - 1
                If IsSym(j, b, "(") Then depth += 1
                If IsSym(j, b, ")") Then
                    If depth = 0 Then Return j
                    depth -= 1
                End If
            Next
            Return b
        End Function

#End Region

#Region " Translation "

        Private Shared ReadOnly Rewritten() As String = {"IIF", "ISNULL", "FORMAT", "CONVERT", "DATEADD", "DATEDIFF", "DATEPART", "OBJECT_ID", "OBJECTPROPERTY", "COLUMNPROPERTY", "IDENT_INCR", "IDENT_SEED", "IDENT_CURRENT"}

        ' The SQLite statements for the given text, in order.
        Friend Shared Function Translate(sql As String, conn As OleDbConnection) As List(Of Statement)
            Dim tokens As List(Of Tok) = Tokenize(If(sql, ""))
            Dim x As New JetSql(tokens, conn)
            Dim result As New List(Of Statement)
            Dim a As Integer = 0
            For i As Integer = 0 To tokens.Count
                If i = tokens.Count OrElse (tokens(i).Kind = Kind.Sym AndAlso tokens(i).Text = ";") Then
                    If x.NextTok(a, i) < i Then x.TranslateStatement(a, i, result)
                    a = i + 1
                End If
            Next
            Return result
        End Function

        Private Sub Add(result As List(Of Statement), sql As String)
            result.Add(New Statement(sql, _params))
            _params = 0
        End Sub

        Private Sub TranslateStatement(a As Integer, b As Integer, result As List(Of Statement))
            a = NextTok(a, b)
            Dim raw As New Text.StringBuilder()
            For i As Integer = a To b - 1
                raw.Append(_t(i).Text)
            Next
            Dim stmt As String = raw.ToString().Trim()
            Dim m As Text.RegularExpressions.Match
            Dim opts As Text.RegularExpressions.RegexOptions = Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline

            ' SQL Server: BACKUP DATABASE [db] TO DISK='file' writes a copy of the database file.
            m = Text.RegularExpressions.Regex.Match(stmt, "^BACKUP\s+DATABASE\s+.*?\bTO\s+DISK\s*=\s*N?'((?:[^']|'')*)'", opts)
            If m.Success Then
                ' Backslashes become slashes, and any file already at the path is deleted before
                ' VACUUM INTO writes a plain SQLite copy. SQL Server writes its own backup format
                ' and by default appends to an existing backup file.
                Dim file As String = m.Groups(1).Value.Replace("''", "'").Replace("\"c, "/"c)
                If IO.File.Exists(file) Then IO.File.Delete(file)
                Add(result, "VACUUM main INTO '" & file.Replace("'", "''") & "'")
                Return
            End If

            ' ALTER TABLE: SQLite has no ALTER COLUMN (the column keeps its declared type), no ADD
            ' PRIMARY KEY (a unique index PK_<table> stands in) and no identity (the rows are numbered,
            ' and a trigger <table>_<column> numbers new ones, as the schema's identity columns are).
            m = Text.RegularExpressions.Regex.Match(stmt, "^ALTER\s+TABLE\s+(\S+)\s+ALTER\s+COLUMN\s", opts)
            If m.Success Then Return
            m = Text.RegularExpressions.Regex.Match(stmt, "^ALTER\s+TABLE\s+(\S+)\s+ADD\s+PRIMARY\s+KEY\s*\((.*)\)\s*$", opts)
            If m.Success Then
                ' IF NOT EXISTS makes a repeated ADD PRIMARY KEY do nothing, where SQL Server
                ' fails when the table already has a primary key. The unique index also leaves the
                ' columns nullable, while SQL Server requires key columns to be NOT NULL.
                Add(result, "CREATE UNIQUE INDEX IF NOT EXISTS [PK_" & m.Groups(1).Value.Trim("["c, "]"c) & "] ON " & m.Groups(1).Value & " (" & m.Groups(2).Value & ")")
                Return
            End If
            m = Text.RegularExpressions.Regex.Match(stmt, "^ALTER\s+TABLE\s+(\S+)\s+ADD\s+(\S+)\s+\w+\s+identity\s*\(\s*(-?\d+)\s*,\s*(-?\d+)\s*\)\s*$", opts)
            If m.Success Then
                Dim t As String = m.Groups(1).Value, col As String = m.Groups(2).Value
                Add(result, "ALTER TABLE " & t & " ADD " & col & " INTEGER")
                ' Existing rows are numbered in rowid order: with seed 1 and increment 1, rows
                ' with 0, 1 and 2 smaller rowids get 1, 2 and 3.
                Add(result, "UPDATE " & t & " SET " & col & "=" & m.Groups(3).Value & "+" & m.Groups(4).Value & "*(SELECT COUNT(*) FROM " & t & " AS o WHERE o.rowid<" & t & ".rowid)")
                ' A row inserted with NULL in the column gets MAX plus the increment, or the seed
                ' when no other row has a value: IFNULL(NULL, 1-(1))+(1) = 1. Unlike SQL Server,
                ' deleting the highest row lets its number be given again, and an explicit value
                ' is accepted without IDENTITY_INSERT.
                Add(result, "CREATE TRIGGER [" & t.Trim("["c, "]"c) & "_" & col.Trim("["c, "]"c) & "] AFTER INSERT ON " & t & " WHEN NEW." & col & " IS NULL BEGIN UPDATE " & t & " SET " & col &
                    "=IFNULL((SELECT MAX(" & col & ") FROM " & t & "), " & m.Groups(3).Value & "-(" & m.Groups(4).Value & "))+(" & m.Groups(4).Value & ") WHERE rowid=NEW.rowid; END")
                Return
            End If

            ' SQL Server: SELECT ... INTO newtable FROM ...
            If IsWord(a, b, "SELECT") Then
                Dim depth As Integer = 0
                For i As Integer = a To b - 1
                    If IsSym(i, b, "(") Then depth += 1
                    If IsSym(i, b, ")") Then depth -= 1
                    If depth = 0 AndAlso IsWord(i, b, "FROM") Then Exit For
                    If depth = 0 AndAlso IsWord(i, b, "INTO") Then
                        Dim target As Integer = NextTok(i + 1, b)
                        Dim columns As String = Emit(NextTok(a + 1, b), i).Trim()
                        Dim rest As String = Emit(target + 1, b).Trim()
                        SelectInto(_t(target).Text, columns, rest, result)
                        Return
                    End If
                Next
            End If

            Add(result, Emit(a, b))
        End Sub

        Private Sub SelectInto(target As String, columns As String, rest As String, result As List(Of Statement))
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(rest, "^FROM\s+(?:(\w+|\[[^\]]+\])\.)?(\w+|\[[^\]]+\])$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If columns = "*" AndAlso m.Success Then
                ' Keep the declared column types (CREATE TABLE AS would not), without the key.
                Dim schema As String = If(m.Groups(1).Success, m.Groups(1).Value, "main")
                Dim defs As New List(Of String)
                Using c As New Mono.Data.Sqlite.SqliteCommand("PRAGMA " & schema & ".table_info('" & m.Groups(2).Value.Trim("["c, "]"c) & "')", _conn.Sqlite)
                    Using r As Mono.Data.Sqlite.SqliteDataReader = c.ExecuteReader()
                        While r.Read()
                            defs.Add("[" & CStr(r("name")) & "] " & CStr(r("type")))
                        End While
                    End Using
                End Using
                If defs.Count > 0 Then
                    Add(result, "CREATE TABLE " & target & " (" & String.Join(", ", defs) & ")")
                    Add(result, "INSERT INTO " & target & " SELECT * " & rest)
                    Return
                End If
            End If
            ' For a column list, or anything other than FROM one table, CREATE TABLE AS gives each
            ' column only the SQLite affinity of its expression. SQL Server's SELECT INTO copies
            ' the source column types.
            Add(result, "CREATE TABLE " & target & " AS SELECT " & columns & " " & rest)
        End Sub

        Private Shared Function Quote(s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        ' The tokens a..b-1 as SQLite SQL.
        Private Function Emit(a As Integer, b As Integer) As String
            Dim sb As New Text.StringBuilder()
            Dim inserts As New Dictionary(Of Integer, String)
            Dim i As Integer = a
            While i < b
                If inserts.ContainsKey(i) Then sb.Append(inserts(i))
                Dim k As Tok = _t(i)
                Select Case k.Kind
                    Case Kind.Str
                        Dim d As Date
                        Dim u As String = k.Value.ToUpperInvariant()
                        If u = "TRUE" OrElse u = "FALSE" Then
                            ' Any 'True' or 'False' literal becomes 1 or 0, even when compared
                            ' with or stored in a text column, where Jet and SQL Server would keep
                            ' the text.
                            sb.Append(If(u = "TRUE", "1", "0"))      ' SQL Server bit from 'True'/'False'
                        ElseIf TryParseDate(k.Value, d) Then
                            ' A literal that parses as a date is rewritten as ISO text wherever it
                            ' appears, including values meant for text columns.
                            sb.Append(Quote(Iso(d)))
                        Else
                            sb.Append(Quote(k.Value))
                        End If
                    Case Kind.DateLit
                        sb.Append(Quote(k.Value))
                    Case Kind.Param
                        sb.Append("?")
                        _params += 1
                    Case Kind.Sym
                        ' Jet's & treats Null as an empty string, and SQL Server's & is bitwise
                        ' AND. SQLite's || gives NULL when either side is NULL.
                        sb.Append(If(k.Text = "&", "||", k.Text))
                    Case Kind.Word
                        Dim u As String = k.Text.ToUpperInvariant()
                        Dim nx As Integer = NextTok(i + 1, b)
                        If IsSym(nx, b, "(") AndAlso Rewritten.Contains(u) Then
                            Dim close As Integer = Closing(nx, b)
                            sb.Append(RewriteCall(u, nx, close))
                            i = close + 1
                            Continue While
                        End If
                        If u = "SELECT" Then
                            Dim j As Integer = NextTok(i + 1, b)
                            If IsWord(j, b, "DISTINCT", "ALL") Then j = NextTok(j + 1, b)
                            Dim num As Integer = NextTok(j + 1, b)
                            Dim top As Boolean = IsWord(j, b, "TOP") AndAlso num < b AndAlso _t(num).Kind = Kind.Num
                            Dim e As Integer = EndOfSelect(i, b)
                            AliasColumns(If(top, num + 1, j), e, inserts)
                            If top Then                                 ' TOP n -> LIMIT n
                                ' LIMIT n returns exactly n rows, while Jet's TOP n also returns
                                ' rows tied with the last one in the ORDER BY.
                                AddInsert(inserts, e, " LIMIT " & _t(num).Text & " ")
                                sb.Append(Emit(i, j))
                                i = num + 1
                                Continue While
                            End If
                        End If
                        Dim prev As Integer = PrevTok(i, a)
                        Dim afterDot As Boolean = prev >= a AndAlso IsSym(prev, b, ".")
                        If (u = "TRUE" OrElse u = "FALSE") AndAlso Not afterDot AndAlso Not IsSym(nx, b, "(") Then
                            sb.Append(If(u = "TRUE", "1", "0"))
                        ElseIf u = "DBO" AndAlso IsSym(nx, b, ".") Then
                            i = nx + 1                                  ' dbo.Table -> Table
                            Continue While
                        ElseIf u = "INFORMATION_SCHEMA" AndAlso IsSym(nx, b, ".") Then
                            Dim v As Integer = NextTok(nx + 1, b)
                            sb.Append("INFORMATION_SCHEMA_" & _t(v).Text)
                            i = v + 1
                            Continue While
                        ElseIf IsSym(nx, b, ".") AndAlso Not afterDot AndAlso String.Equals(k.Text, _conn.Database, StringComparison.OrdinalIgnoreCase) Then
                            sb.Append("main")                           ' OwnDatabase.Table
                        Else
                            If IsSym(nx, b, ".") AndAlso Not afterDot AndAlso IsWord(NextTok(nx + 1, b), b, "DBO") Then _conn.Attach(k.Text)
                            sb.Append(k.Text)
                        End If
                    Case Else
                        sb.Append(k.Text)
                        If k.Kind = Kind.Num AndAlso i + 1 < b AndAlso _t(i + 1).Kind = Kind.Word Then sb.Append(" "c) ' =1AND
                End Select
                i += 1
            End While
            If inserts.ContainsKey(b) Then sb.Append(inserts(b))
            Return sb.ToString()
        End Function

        Private Shared Sub AddInsert(inserts As Dictionary(Of Integer, String), index As Integer, text As String)
            inserts(index) = If(inserts.ContainsKey(index), inserts(index), "") & text
        End Sub

        ' SQL Server finds ORDER BY Col among the select list first: a select item Table.Col gets
        ' "AS Col", so SQLite does too (instead of finding Col ambiguous).
        Private Sub AliasColumns(a As Integer, b As Integer, inserts As Dictionary(Of Integer, String))
            Dim parts As New List(Of Integer)
            Dim depth As Integer = 0
            For i As Integer = a To b
                Dim atEnd As Boolean = i = b OrElse (depth = 0 AndAlso (IsSym(i, b, ",") OrElse IsWord(i, b, "FROM")))
                If atEnd Then
                    Dim dotted As Boolean = parts.Count >= 3 AndAlso parts.Count Mod 2 = 1
                    For p As Integer = 0 To parts.Count - 1
                        If p Mod 2 = 0 AndAlso _t(parts(p)).Kind <> Kind.Word AndAlso _t(parts(p)).Kind <> Kind.Ident Then dotted = False
                        If p Mod 2 = 1 AndAlso Not IsSym(parts(p), b, ".") Then dotted = False
                    Next
                    If dotted Then AddInsert(inserts, parts(parts.Count - 1) + 1, " AS " & _t(parts(parts.Count - 1)).Text)
                    parts.Clear()
                    If i = b OrElse IsWord(i, b, "FROM") Then Return
                ElseIf _t(i).Kind <> Kind.Space Then
                    If IsSym(i, b, "(") Then depth += 1
                    If IsSym(i, b, ")") Then depth -= 1
                    parts.Add(i)
                End If
            Next
        End Sub

        ' The call whose "(" is at open and ")" at close.
        Private Function RewriteCall(name As String, open As Integer, close As Integer) As String
            Dim args As New List(Of String), rawArgs As New List(Of String)
            Dim depth As Integer = 0, start As Integer = open + 1
            For j As Integer = open + 1 To close
                If j = close OrElse (depth = 0 AndAlso IsSym(j, close, ",")) Then
                    args.Add(Emit(start, j).Trim())
                    Dim raw As New Text.StringBuilder()
                    For q As Integer = start To j - 1
                        raw.Append(_t(q).Text)
                    Next
                    rawArgs.Add(raw.ToString().Trim())
                    start = j + 1
                ElseIf IsSym(j, close, "(") Then
                    depth += 1
                ElseIf IsSym(j, close, ")") Then
                    depth -= 1
                End If
            Next
            If args.Count = 1 AndAlso args(0) = "" Then args.Clear()
            Dim firstQuoted As String = If(rawArgs.Count > 0 AndAlso Not rawArgs(0).StartsWith("'"), Quote(rawArgs(0)), If(args.Count > 0, args(0), ""))
            Dim tail As String = If(args.Count > 1, "," & String.Join(",", args.Skip(1)), "")
            Select Case name
                Case "IIF"
                    Return "(CASE WHEN " & args(0) & " THEN " & args(1) & " ELSE " & args(2) & " END)"
                Case "ISNULL"
                    If args.Count = 1 Then Return "((" & args(0) & ") IS NULL)"      ' Jet: a test
                    Return "IFNULL(" & String.Join(",", args) & ")"                  ' SQL Server
                Case "FORMAT"
                    Return "JETFORMAT(" & String.Join(",", args) & ")"
                Case "CONVERT"
                    Return "SQLCONVERT(" & firstQuoted & tail & ")"
                Case "DATEADD", "DATEDIFF", "DATEPART"
                    Return name & "(" & firstQuoted & tail & ")"
                Case "OBJECT_ID"
                    Return "(SELECT so.id FROM sysobjects AS so WHERE so.name=(" & args(0) & "))"
                Case "OBJECTPROPERTY"
                    Dim xtype As String = Nothing
                    Select Case rawArgs(1).Trim("'"c).ToUpperInvariant()
                        Case "ISPRIMARYKEY" : xtype = "PK"
                        Case "ISUSERTABLE" : xtype = "U"
                        Case "ISVIEW" : xtype = "V"
                    End Select
                    ' Only IsPrimaryKey, IsUserTable and IsView are answered; any other property
                    ' gives NULL, where SQL Server supports many more.
                    If xtype Is Nothing Then Return "NULL"
                    Return "(SELECT CASE WHEN so.xtype='" & xtype & "' THEN 1 ELSE 0 END FROM sysobjects AS so WHERE so.id=(" & args(0) & "))"
                Case "COLUMNPROPERTY"
                    ' Only IsIdentity is answered; every other column property gives NULL, unlike
                    ' SQL Server.
                    If rawArgs(2).Trim("'"c).ToUpperInvariant() <> "ISIDENTITY" Then Return "NULL"
                    Return "(SELECT sc.colstat & 1 FROM syscolumns AS sc WHERE sc.id=(" & args(0) & ") AND sc.name=(" & args(1) & "))"
                Case "IDENT_INCR", "IDENT_SEED"
                    ' Always 1 whatever the table, while SQL Server returns the table's own seed
                    ' or increment, or NULL for a table without an identity column.
                    Return "1"
                Case Else ' IDENT_CURRENT
                    ' IDENT_CURRENT always gives NULL here; SQL Server returns the last identity
                    ' value generated for the table.
                    Return "NULL"
            End Select
        End Function

#End Region

#Region " Functions "

        Private Shared _registered As Boolean

        Friend Shared Sub RegisterFunctions()
            If _registered Then Return
            _registered = True
            For Each t As Type In {GetType(NowFunction), GetType(GetDateFunction), GetType(DateAddFunction), GetType(DateDiffFunction),
                                   GetType(DatePartFunction), GetType(FormatFunction), GetType(ConvertFunction)}
                Mono.Data.Sqlite.SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Friend Shared Function ToDateArg(v As Object) As Date
            Dim d As Date
            If ToDate(v, d) Then Return d
            Return CDate(v)
        End Function

        ' SQL Server and Jet interval names as VB's.
        Friend Shared Function Interval(s As Object) As String
            Select Case CStr(s).Trim().ToLowerInvariant()
                Case "yyyy", "yy", "year" : Return "yyyy"
                Case "q", "qq", "quarter" : Return "q"
                Case "m", "mm", "month" : Return "m"
                Case "y", "dy", "dayofyear" : Return "y"
                Case "d", "dd", "day" : Return "d"
                Case "w", "dw", "weekday" : Return "w"
                Case "ww", "wk", "week" : Return "ww"
                Case "h", "hh", "hour" : Return "h"
                Case "n", "mi", "minute" : Return "n"
                Case Else : Return "s"
            End Select
        End Function

        Friend Shared Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

#End Region

    End Class

    <Mono.Data.Sqlite.SqliteFunction(Name:="NOW", Arguments:=0, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend NotInheritable Class NowFunction
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return JetSql.Iso(Date.Now)
        End Function
    End Class

    <Mono.Data.Sqlite.SqliteFunction(Name:="GETDATE", Arguments:=0, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend NotInheritable Class GetDateFunction
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return JetSql.Iso(Date.Now)
        End Function
    End Class

    <Mono.Data.Sqlite.SqliteFunction(Name:="DATEADD", Arguments:=3, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend NotInheritable Class DateAddFunction
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If JetSql.IsNull(args(1)) OrElse JetSql.IsNull(args(2)) Then Return DBNull.Value
            Return JetSql.Iso(DateAdd(JetSql.Interval(args(0)), CDbl(args(1)), JetSql.ToDateArg(args(2))))
        End Function
    End Class

    ' Counts boundaries crossed, as SQL Server and Jet do (DATEDIFF(d, '1 Jan 23:00', '2 Jan 01:00') = 1).
    <Mono.Data.Sqlite.SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend NotInheritable Class DateDiffFunction
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If JetSql.IsNull(args(1)) OrElse JetSql.IsNull(args(2)) Then Return DBNull.Value
            Dim a As Date = JetSql.ToDateArg(args(1)), b As Date = JetSql.ToDateArg(args(2))
            Select Case JetSql.Interval(args(0))
                ' Jet's "w" also lands here and counts days, while Jet's DateDiff with "w" counts
                ' weeks. SQL Server's dw and dy do count days.
                Case "d", "y", "w" : Return CLng((b.Date - a.Date).TotalDays)
                Case "h" : Return CLng((b.Date.AddHours(b.Hour) - a.Date.AddHours(a.Hour)).TotalHours)
                Case "n" : Return CLng((b.Date.AddHours(b.Hour).AddMinutes(b.Minute) - a.Date.AddHours(a.Hour).AddMinutes(a.Minute)).TotalMinutes)
                Case Else : Return DateDiff(JetSql.Interval(args(0)), a, b)
            End Select
        End Function
    End Class

    <Mono.Data.Sqlite.SqliteFunction(Name:="DATEPART", Arguments:=2, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend NotInheritable Class DatePartFunction
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If JetSql.IsNull(args(1)) Then Return DBNull.Value
            Return CLng(DatePart(JetSql.Interval(args(0)), JetSql.ToDateArg(args(1))))
        End Function
    End Class

    ' FORMAT(x, 'fmt') with VB's Format; a date column's ISO text is formatted as a Date.
    <Mono.Data.Sqlite.SqliteFunction(Name:="JETFORMAT", Arguments:=2, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend NotInheritable Class FormatFunction
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim v As Object = args(0)
            If JetSql.IsNull(v) Then Return DBNull.Value
            Dim fmt As String = If(JetSql.IsNull(args(1)), "", CStr(args(1)))
            Dim d As Date
            If TypeOf v Is String AndAlso JetSql.TryParseIso(CStr(v), d) Then Return Format(d, fmt)
            Return Format(v, fmt)
        End Function
    End Class

    ' SQL Server CONVERT(type, x[, style]).
    <Mono.Data.Sqlite.SqliteFunction(Name:="SQLCONVERT", Arguments:=-1, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend NotInheritable Class ConvertFunction
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim target As String = CStr(args(0)).ToLowerInvariant()
            If target.Contains("(") Then target = target.Substring(0, target.IndexOf("("c))
            target = target.Trim()
            Dim v As Object = args(1)
            If JetSql.IsNull(v) Then Return DBNull.Value
            Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            Dim d As Date
            Select Case target
                Case "datetime", "smalldatetime", "date", "datetime2"
                    Return JetSql.Iso(JetSql.ToDateArg(v))
                Case "varchar", "nvarchar", "char", "nchar", "text", "ntext"
                    If TypeOf v Is String AndAlso JetSql.TryParseIso(CStr(v), d) Then
                        Dim style As Integer = If(args.Length > 2 AndAlso Not JetSql.IsNull(args(2)), CInt(args(2)), 0)
                        Select Case style
                            Case 101 : Return d.ToString("MM/dd/yyyy", inv)
                            Case 103 : Return d.ToString("dd/MM/yyyy", inv)
                            Case 106 : Return d.ToString("dd MMM yyyy", inv)
                            Case 112 : Return d.ToString("yyyyMMdd", inv)
                            Case 120 : Return d.ToString("yyyy-MM-dd HH:mm:ss", inv)
                            ' Only styles 101, 103, 106, 112 and 120 are handled. Every other
                            ' style, such as 104 or 108, falls to the "mon dd yyyy h:mmAM" layout
                            ' that SQL Server uses only for styles 0 and 100.
                            Case Else : Return d.ToString("MMM ", inv) & d.Day.ToString(inv).PadLeft(2) & d.ToString(" yyyy h:mmtt", inv)
                        End Select
                    End If
                    If TypeOf v Is Double Then Return CDbl(v).ToString("G6", inv)
                    Return Convert.ToString(v, inv)
                Case "int", "bigint", "smallint", "tinyint"
                    ' There is no range check per type: CONVERT(tinyint, 300) gives 300 here,
                    ' where SQL Server raises an arithmetic overflow error.
                    Return CLng(Fix(Convert.ToDouble(v, inv)))
                Case "bit"
                    Return If(Convert.ToDouble(v, inv) <> 0, 1L, 0L)
                Case Else
                    ' Any other target, such as decimal(10,2) or money, becomes a Double. Its
                    ' precision and scale were cut off above, so CONVERT(decimal(10,2), 1.234)
                    ' gives 1.234 here, where SQL Server rounds to 1.23.
                    Return Convert.ToDouble(v, inv)
            End Select
        End Function
    End Class

End Namespace
