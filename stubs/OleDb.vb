' Stand-in for System.Data.OleDb + the Jet/SQL Server engine: hands on to Mono.Data.Sqlite.
' The .mdb file named in the connection string is an SQLite database. The SQL the program sends
' (Jet and SQL Server dialects) is translated by JetSql (JetSql.vb) before SQLite sees it.
' Only the members the program calls are here. Readers hold their rows in memory, so they do not
' depend on the connection staying open. Mono's own OleDb types are never created.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits Common.DbConnection

        Private _connectionString As String = ""
        Private _file As String = ""
        Private _database As String = ""
        Private _state As ConnectionState = ConnectionState.Closed
        Private ReadOnly _attached As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Friend Sqlite As Mono.Data.Sqlite.SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' Jet: Data Source is the .mdb file. SQL Server: Initial Catalog names DBNAME.mdb in the
        ' program's DATABASE folder (the server, user and password are not used).
        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                ' The real OleDbConnection does not parse the string or look for any file when it
                ' is set; this stub works out the target .mdb file and database name at this point
                ' and stores them for Open.
                If _state <> ConnectionState.Closed Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                Dim b As New Common.DbConnectionStringBuilder()
                b.ConnectionString = If(value, "")
                If value <> "" AndAlso Not b.ContainsKey("Provider") Then Throw New ArgumentException("An OLE DB Provider was not specified in the ConnectionString.  An example would be, 'Provider=SQLOLEDB;'.")
                Dim catalog As String = Nothing
                If b.ContainsKey("Initial Catalog") Then catalog = CStr(b("Initial Catalog"))
                If catalog = Nothing AndAlso b.ContainsKey("Database") Then catalog = CStr(b("Database"))
                If catalog <> Nothing Then
                    _database = catalog
                    _file = FindFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DATABASE", catalog & ".mdb"))
                ElseIf b.ContainsKey("Data Source") Then
                    _file = FindFile(CStr(b("Data Source")).Replace("\"c, "/"c))
                    _database = IO.Path.GetFileNameWithoutExtension(_file)
                Else
                    _file = "" : _database = ""
                End If
                _connectionString = If(value, "")
            End Set
        End Property

        ' The name of a file as Windows would find it: letter case does not matter.
        Friend Shared Function FindFile(path As String) As String
            If path = "" OrElse IO.File.Exists(path) Then Return path
            Dim dir As String = IO.Path.GetDirectoryName(path)
            If dir = "" OrElse Not IO.Directory.Exists(dir) Then Return path
            For Each f As String In IO.Directory.GetFiles(dir)
                If String.Equals(IO.Path.GetFileName(f), IO.Path.GetFileName(path), StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return path
        End Function

        Public Overrides ReadOnly Property Database As String
            Get
                Return _database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                ' The real property returns the Data Source value from the connection string,
                ' which is the server name for SQL Server strings; this stub returns the path of
                ' the resolved .mdb file instead.
                Return _file
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This stub always returns this fixed string, whereas the real property reports
                ' the version that the provider gives once the connection is open.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        Public Overrides Sub Open()
            If _state = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            If _file = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            If Not IO.File.Exists(_file) Then Throw New IO.FileNotFoundException("Could not find file '" & _file & "'.", _file)
            JetSql.RegisterFunctions()
            Dim c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & _file & ";Version=3;FailIfMissing=True")
            c.Open()
            Sqlite = c
            _state = ConnectionState.Open
        End Sub

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Close()
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
            _attached.Clear()
            _state = ConnectionState.Closed
        End Sub

        ' SQL Server's DBNAME.dbo.Table: the other database is the file DBNAME.mdb beside this one.
        Friend Sub Attach(name As String)
            If _attached.Contains(name) Then Return
            Dim f As String = FindFile(IO.Path.Combine(IO.Path.GetDirectoryName(_file), name & ".mdb"))
            If Not IO.File.Exists(f) Then Return
            Using c As New Mono.Data.Sqlite.SqliteCommand("ATTACH DATABASE '" & f.Replace("'", "''") & "' AS [" & name & "]", Sqlite)
                c.ExecuteNonQuery()
            End Using
            _attached.Add(name)
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            ' The real OleDbConnection switches to the named database on an open connection; this
            ' stub always throws instead.
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As Common.DbTransaction
            ' The real connection starts a transaction here; this stub always throws, so
            ' BeginTransaction cannot be used.
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As Common.DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits Common.DbCommand

        Private _connection As OleDbConnection
        Private _transaction As Common.DbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        ''' <summary>
        ''' This stub stores CommandType but Run never reads it, so StoredProcedure text is still
        ''' sent as SQL, unlike the real command, which calls the procedure.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As Common.DbConnection
            Get
                Return _connection
            End Get
            Set(value As Common.DbConnection)
                _connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As Common.DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As Common.DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As Common.DbTransaction)
                _transaction = value
            End Set
        End Property

        ''' <summary>
        ''' The real Cancel tries to stop a running command; this stub does nothing, and Run has
        ''' already fetched every row before it returns.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As Common.DbParameter
            Return New OleDbParameter()
        End Function

        ' Runs every statement of the text; each result set becomes a DataTable.
        Private Function Run(ByRef affected As Integer) As List(Of DataTable)
            If _connection Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            If _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is Closed.")
            Dim results As New List(Of DataTable)
            affected = -1
            Dim used As Integer = 0
            For Each st As JetSql.Statement In JetSql.Translate(CommandText, _connection)
                If used + st.ParameterCount > _parameters.Count Then Throw New InvalidOperationException("No value given for one or more required parameters.")
                Using c As New Mono.Data.Sqlite.SqliteCommand(st.Text, _connection.Sqlite)
                    For p As Integer = 1 To st.ParameterCount
                        c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter() With {.Value = JetSql.ToSqlite(_parameters(used).Value)})
                        used += 1
                    Next
                    Using r As Mono.Data.Sqlite.SqliteDataReader = c.ExecuteReader()
                        If r.FieldCount > 0 Then
                            results.Add(JetSql.ReadTable(r))
                        ElseIf r.RecordsAffected >= 0 Then
                            affected = Math.Max(affected, 0) + r.RecordsAffected
                        End If
                    End Using
                End Using
            Next
            Return results
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim affected As Integer
            Run(affected)
            Return affected
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Dim affected As Integer
            Dim tables As List(Of DataTable) = Run(affected)
            If tables.Count = 0 OrElse tables(0).Rows.Count = 0 OrElse tables(0).Columns.Count = 0 Then Return Nothing
            Return tables(0).Rows(0)(0)
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim affected As Integer
            Dim tables As List(Of DataTable) = Run(affected)
            ' Of the behaviour flags, this stub honours only CloseConnection; SchemaOnly,
            ' SingleRow and the others still fetch and return every row, unlike the real reader,
            ' which respects them.
            Return New OleDbDataReader(tables, affected, If((behavior And CommandBehavior.CloseConnection) <> 0, _connection, Nothing))
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As Common.DbDataReader
            Return ExecuteReader(behavior)
        End Function
    End Class

    ' Reads rows already fetched: one DataTable per result set.
    Public Class OleDbDataReader
        Inherits Common.DbDataReader

        Private ReadOnly _tables As List(Of DataTable)
        Private _index As Integer
        Private _reader As DataTableReader
        Private ReadOnly _affected As Integer
        Private _closeConnection As OleDbConnection
        Private _closed As Boolean

        Friend Sub New(tables As List(Of DataTable), affected As Integer, closeConnection As OleDbConnection)
            _tables = tables
            If _tables.Count = 0 Then _tables.Add(New DataTable())
            _reader = New DataTableReader(_tables(0))
            _affected = affected
            _closeConnection = closeConnection
        End Sub

        Private ReadOnly Property R As DataTableReader
            Get
                If _closed Then Throw New InvalidOperationException("Invalid attempt to read when reader is closed.")
                Return _reader
            End Get
        End Property

        Public Overrides Sub Close()
            If _closed Then Return
            _closed = True
            _reader.Close()
            If _closeConnection IsNot Nothing Then _closeConnection.Close()
            _closeConnection = Nothing
        End Sub

        Public Overrides Function NextResult() As Boolean
            If _index + 1 >= _tables.Count Then Return False
            _index += 1
            _reader = New DataTableReader(_tables(_index))
            Return True
        End Function

        Public Overrides Function Read() As Boolean
            Return R.Read()
        End Function

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return R(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return R(name)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return R.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return R.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _affected
            End Get
        End Property

        Public Overrides Function GetSchemaTable() As DataTable
            Return R.GetSchemaTable()
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return R.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return R.GetOrdinal(name)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return R.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return R.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return R.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Return R.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return R.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return R.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return R.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return R.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return R.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return R.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return R.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return R.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return R.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return R.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return R.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return R.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return R.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return R.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return R.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New Common.DbEnumerator(Me)
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits Common.DbParameter

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            ' The real OleDbParameter infers its type from the value it is given; here DbType
            ' stays Object unless it is set explicitly.
            Me.Value = value
        End Sub

        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    ' Parameters are bound by position, whatever their names.
    Public NotInheritable Class OleDbParameterCollection
        Inherits Common.DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            _items.Add(value)
            Return value
        End Function

        Public Overrides Function Add(value As Object) As Integer
            _items.Add(DirectCast(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                ' An unknown name makes IndexOf return -1, so this stub throws
                ' ArgumentOutOfRangeException where the real collection throws
                ' IndexOutOfRangeException.
                Return _items(IndexOf(parameterName))
            End Get
            Set(value As OleDbParameter)
                _items(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Public Overrides Sub AddRange(values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            DirectCast(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As Common.DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As Common.DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _items.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As Common.DbParameter)
            _items(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As Common.DbParameter)
            _items(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits Common.DbDataAdapter

        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        ' Like the real builder: a missing insert/update/delete command is made on the way.
        Protected Overrides Sub OnRowUpdating(value As Common.RowUpdatingEventArgs)
            If value.Command Is Nothing AndAlso Builder IsNot Nothing Then
                Dim cmd As OleDbCommand = Nothing
                Select Case value.StatementType
                    Case StatementType.Insert : cmd = Builder.GetInsertCommand()
                    Case StatementType.Update : cmd = Builder.GetUpdateCommand()
                    Case StatementType.Delete : cmd = Builder.GetDeleteCommand()
                End Select
                If cmd IsNot Nothing Then
                    For Each p As OleDbParameter In cmd.Parameters
                        p.Value = value.Row(p.SourceColumn, p.SourceVersion)
                    Next
                    value.Command = cmd
                End If
            End If
            MyBase.OnRowUpdating(value)
        End Sub
    End Class

    ' Makes INSERT, UPDATE and DELETE for the one table the adapter's SELECT reads, keyed by the
    ' table's primary key.
    Public NotInheritable Class OleDbCommandBuilder
        Inherits ComponentModel.Component

        Private _adapter As OleDbDataAdapter
        Private _table As String
        Private _columns As List(Of String)
        Private _keys As List(Of String)

        Public Sub New()
        End Sub

        Public Sub New(adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        Public Property DataAdapter As OleDbDataAdapter
            Get
                Return _adapter
            End Get
            Set(value As OleDbDataAdapter)
                If _adapter IsNot Nothing Then _adapter.Builder = Nothing
                _adapter = value
                _table = Nothing
                If _adapter IsNot Nothing Then _adapter.Builder = Me
            End Set
        End Property

        Private Sub Load()
            If _table IsNot Nothing Then Return
            Dim cmd As OleDbCommand = _adapter.SelectCommand
            ' The real builder reads the base table from the schema that the SELECT returns. This
            ' stub takes the first name after FROM, so a join or a subquery may pick the wrong
            ' table.
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(cmd.CommandText, "\bFROM\s+(\[[^\]]+\]|[\w.]+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New InvalidOperationException("Dynamic SQL generation is not supported against a SelectCommand that does not return any base table information.")
            Dim table As String = m.Groups(1).Value.Trim("["c, "]"c)
            If table.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then table = table.Substring(4)
            Dim conn As OleDbConnection = cmd.Connection
            Dim wasClosed As Boolean = conn.State <> ConnectionState.Open
            If wasClosed Then conn.Open()
            Dim columns As New List(Of String), keys As New List(Of String)
            Try
                Using c As New Mono.Data.Sqlite.SqliteCommand("PRAGMA table_info([" & table & "])", conn.Sqlite)
                    Using r As Mono.Data.Sqlite.SqliteDataReader = c.ExecuteReader()
                        While r.Read()
                            columns.Add(CStr(r("name")))
                            If CLng(r("pk")) > 0 Then keys.Add(CStr(r("name")))
                        End While
                    End Using
                End Using
            Finally
                If wasClosed Then conn.Close()
            End Try
            If columns.Count = 0 Then Throw New InvalidOperationException("Dynamic SQL generation: no such table '" & table & "'.")
            _columns = columns
            _keys = keys
            _table = table
        End Sub

        Private Function NewCommand(sql As String) As OleDbCommand
            Return New OleDbCommand(sql, _adapter.SelectCommand.Connection) With {.UpdatedRowSource = UpdateRowSource.None}
        End Function

        Private Shared Function Param(column As String, version As DataRowVersion) As OleDbParameter
            Return New OleDbParameter("?", Nothing) With {.SourceColumn = column, .SourceVersion = version}
        End Function

        Private Function KeyFilter(cmd As OleDbCommand) As String
            If _keys.Count = 0 Then Throw New InvalidOperationException("Dynamic SQL generation for the UpdateCommand is not supported against a SelectCommand that does not return any key column information.")
            Dim parts As New List(Of String)
            For Each k As String In _keys
                ' The real builder's default conflict option compares every searchable original
                ' value in the WHERE clause; this stub compares only the primary key columns, so a
                ' row changed by someone else in the meantime is still overwritten.
                parts.Add("[" & k & "]=?")
                cmd.Parameters.Add(Param(k, DataRowVersion.Original))
            Next
            Return " WHERE " & String.Join(" AND ", parts)
        End Function

        Public Function GetInsertCommand() As OleDbCommand
            Load()
            Dim cmd As OleDbCommand = NewCommand(Nothing)
            ' The real builder leaves auto-increment columns out of the INSERT; this stub lists
            ' every column, so an identity value comes from the row itself.
            For Each c As String In _columns
                cmd.Parameters.Add(Param(c, DataRowVersion.Current))
            Next
            cmd.CommandText = "INSERT INTO [" & _table & "] ([" & String.Join("],[", _columns) & "]) VALUES (" & String.Join(",", _columns.Select(Function(c) "?")) & ")"
            Return cmd
        End Function

        Public Function GetUpdateCommand() As OleDbCommand
            Load()
            Dim cmd As OleDbCommand = NewCommand(Nothing)
            For Each c As String In _columns
                cmd.Parameters.Add(Param(c, DataRowVersion.Current))
            Next
            cmd.CommandText = "UPDATE [" & _table & "] SET " & String.Join(",", _columns.Select(Function(c) "[" & c & "]=?")) & KeyFilter(cmd)
            Return cmd
        End Function

        Public Function GetDeleteCommand() As OleDbCommand
            Load()
            Dim cmd As OleDbCommand = NewCommand(Nothing)
            cmd.CommandText = "DELETE FROM [" & _table & "]" & KeyFilter(cmd)
            Return cmd
        End Function
    End Class

End Namespace
